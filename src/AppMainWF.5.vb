' Declares the form's tab pages, table layout panels, text boxes, labels and combo box as Friend
' WithEvents fields, so Handles clauses on these names stay attached even when a field is
' reassigned to a new control.
Partial Public Class AppMainWF
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Declaring a TabPage field does not show the page in TabControlRight; that only happens once
    ''' the page is added to its TabPages collection.
    ''' </summary>
    Friend WithEvents TabVessel As TabPage
    Friend WithEvents ToolStripLoadMotor As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As ToolStripSeparator
    Friend WithEvents TabControlRight As TabControl
    Friend WithEvents TabDrawing As TabPage
    Friend WithEvents TabReportList As TabPage
    Friend WithEvents TabImpellerBrowser As TabPage
    Friend WithEvents TabProject As TabPage

    ''' <summary>
    ''' The numeric part of a TB name does not single out one box: TB007 is used for both
    ''' projectdescription and processdescription.
    ''' </summary>
    Friend WithEvents TlpFileInfo As TableLayoutPanel
    Friend WithEvents TB007projectdescription As TextBox
    Friend WithEvents TB001projectname As TextBox
    Friend WithEvents TB002location As TextBox
    Friend WithEvents TB003customer As TextBox
    Friend WithEvents TB004designer As TextBox
    Friend WithEvents TB005vesselmanufacturer As TextBox
    Friend WithEvents TB006mixermanufacturer As TextBox
    Friend WithEvents TlpApplicationGuide As TableLayoutPanel
    Friend WithEvents LB001industry As Label
    Friend WithEvents LB002application As Label
    Friend WithEvents LB003processdesc As Label
    Friend WithEvents Label4DesignInformation As Label
    Friend WithEvents LabelNotes2 As Label
    Friend WithEvents TB007processdescription As TextBox
    Friend WithEvents TB008designinfo As TextBox
    Friend WithEvents TB009UserNotes As TextBox
    Friend WithEvents TlpVesselDesign As TableLayoutPanel
    Friend WithEvents Label12VesselStyle As Label
    Friend WithEvents LB021straightside As Label
    Friend WithEvents Label18BottomStyle As Label
    Friend WithEvents LB025bottomvolume1 As Label
    Friend WithEvents Label22topHeadStyle As Label
    ''' <summary>
    ''' These dimension boxes are plain TextBox fields, so any numeric use needs conversion from
    ''' their Text.
    ''' </summary>
    Friend WithEvents TB010straightside As TextBox
    Friend WithEvents TB013bottomdepth As TextBox
    Friend WithEvents TB014topheaddepth As TextBox
    Friend WithEvents CB009vesselstyle As ComboBox
    Friend WithEvents LB022vesseldiameter As Label
    Friend WithEvents TB011vesseldiameter As TextBox
    Friend WithEvents LB023vesselwidth As Label
    Friend WithEvents TB012vesselwidth As TextBox
    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace these controls.
    ''' </summary>
    Friend WithEvents TlpPrimaryLiquid As TableLayoutPanel
    Friend WithEvents LB055viscliq2 As Label
    Friend WithEvents TB025density2 As TextBox
    Friend WithEvents TB023viscosity2 As TextBox
    Friend WithEvents Label47PrimaryLiquid As Label
End Class
