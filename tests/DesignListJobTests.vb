''' <summary>
''' The design list and its tool strip, and the editing jobs (copy and paste of tab inputs, undo,
''' redo), then the rules for inserting, moving and deleting
''' designs.
''' </summary>
<Collection("Program")>
Public Class DesignListJobTests
    Public Sub New(f As ProgramFixture)
    End Sub

    <Fact>
    Public Sub ClickingARowMakesThatDesignActive()
        Designs(2, 3, 4)
        ClickRow(1)
        Assert.Equal(6, DsgnActive)
        Assert.Equal("Design 1/3", AppMain.DTname.Text)
    End Sub

    <Fact>
    Public Sub NewInsertsTheDefaultDesignAfterTheActiveOne()
        Designs(2, 3, 4)
        ClickRow(1)
        Ui.Click(AppMain.DTinsertbelow)
        Assert.Equal("2," & VesselT(0, 0) & ",3,4", Diameters())
        Assert.Equal(7, DsgnActive)
        Assert.Equal(4, AppMain.LVdesignlist.Items.Count)
    End Sub

    <Fact>
    Public Sub DuplicateCopiesTheActiveDesignBelowIt()
        Designs(2, 3, 4)
        ClickRow(2)
        Ui.Click(AppMain.DTduplicate)
        Assert.Equal("2,3,3,4", Diameters())
        Assert.Equal(8, DsgnActive)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheActiveDesign()
        Designs(2, 3, 4)
        ClickRow(2)
        Ui.Click(AppMain.DTdelete)
        Assert.Equal("2,4", Diameters())
        Assert.Equal(2, AppMain.LVdesignlist.Items.Count)
    End Sub

    <Fact>
    Public Sub MoveButtonsReorderTheDesigns()
        Designs(2, 3, 4, 5)
        Ui.Click(AppMain.DTtop)
        Assert.Equal("5,2,3,4", Diameters())
        Ui.Click(AppMain.DTdown)
        Assert.Equal("2,5,3,4", Diameters())
        Ui.Click(AppMain.DTbottom)
        Assert.Equal("2,3,4,5", Diameters())
        Ui.Click(AppMain.DTup)
        Assert.Equal("2,3,5,4", Diameters())
        Assert.Equal(8, DsgnActive)
    End Sub

    <Fact>
    Public Sub SortOrdersByNumberOrText()
        Designs(3, 2, 4)
        AllData(649, 6) = "c" : AllData(649, 7) = "a" : AllData(649, 8) = "b"
        Ui.Click(AppMain.ToolStripTagAZ)
        Assert.Equal("2,4,3", Diameters())
        Ui.Click(AppMain.ToolStripVesselAZ)
        Assert.Equal("2,3,4", Diameters())
        Ui.Click(AppMain.ToolStripVesselZA)
        Assert.Equal("4,3,2", Diameters())
    End Sub

    <Fact>
    Public Sub SpeedBoxSetsTheMainDriveSpeed()
        Designs(2)
        Ui.Enter(AppMain.TsDrive1Speed, "150")
        Assert.Equal({150.0, 2.5}, {ConvertDbl(AllData(403, 6)), ConvertDbl(AllData(404, 6))})
        Ui.Enter(AppMain.TsDrive1Speed, "-5")
        Assert.Equal({150.0, 2.5}, {ConvertDbl(AllData(403, 6)), ConvertDbl(AllData(404, 6))})
        Assert.Equal({"150", SyvivelTBwarningColor.Name}, {AppMain.TsDrive1Speed.Text, AppMain.TsDrive1Speed.BackColor.Name})
    End Sub

    <Fact>
    Public Sub TagAndCommentGoToTheDesignAndItsRow()
        Designs(2, 3)
        Ui.Enter(AppMain.DTlabelentry, "T-1")
        Ui.Enter(AppMain.DTcommententry, "spare")
        Assert.Equal({"T-1", "spare"}, {AllData(649, 7), AllData(650, 7)})
        Assert.Equal("T-1", AppMain.LVdesignlist.Items(1).SubItems(17).Text)
    End Sub

    <Fact>
    Public Sub CopyInputsTakesTheTabRowsToTheSpareColumn()
        Designs(2, 3)
        AppMain.TabControlProcess.SelectedTab = AppMain.TabVessel
        Ui.Click(AppMain.CopyInputsToolStripMenuItem)
        Assert.Equal("3", AllData(51, 5))
    End Sub

    <Fact>
    Public Sub PasteInputsPutsTheCopiedTabIntoTheActiveDesign()
        Designs(2, 3)
        AppMain.TabControlProcess.SelectedTab = AppMain.TabVessel
        Press(Keys.Alt Or Keys.C)
        ClickRow(1)
        Ui.Click(AppMain.TgPasteTab)
        Assert.Equal("3,3", Diameters())
    End Sub

    <Fact>
    Public Sub UndoAndRedoAnInput()
        Designs(2)
        Ui.Enter(AppMain.TB011vesseldiameter, "3")
        Dim changed = AllData(51, 6)
        Press(Keys.Control Or Keys.Z)
        Assert.Equal("2", AllData(51, 6))
        Press(Keys.Control Or Keys.Y)
        Assert.Equal(changed, AllData(51, 6))
    End Sub

    ''' <summary>Undo also brings back a deleted design at its place, and a project closed by Close and Start New.</summary>
    <Fact>
    Public Sub UndoRestoresADeletedDesignAndAClosedProject()
        Designs(2, 3, 4)
        ClickRow(2)
        Ui.Click(AppMain.DTdelete)
        Press(Keys.Control Or Keys.Z)
        Assert.Equal("2,3,4", Diameters())
        FileNotSaved = False ' no "unsaved changes" question
        Ui.Click(AppMain.NewProjectToolStripMenuItem)
        Press(Keys.Control Or Keys.Z)
        Assert.Equal("2,3,4", Diameters())
    End Sub

    ''' <summary>Project info (rows 10-22) belongs to the first column whatever moves there.</summary>
    <Fact>
    Public Sub ReorderingKeepsProjectInfoWithTheFirstDesign()
        Designs(2, 3, 4)
        Ui.Enter(AppMain.TB001projectname, "Plant 5")
        Ui.Click(AppMain.DTtop)
        Assert.Equal("Plant 5", AllData(16, 6))
        Ui.Click(AppMain.DTdelete)
        Assert.Equal("Plant 5", AllData(16, 6))
        Ui.Click(AppMain.ToolStripVesselZA)
        Assert.Equal("Plant 5", AllData(16, 6))
    End Sub

    <Fact>
    Public Sub MovesPastTheEndsAndDeletingTheOnlyDesignChangeNothing()
        Designs(2, 3)
        ClickRow(1)
        Ui.Click(AppMain.DTup)
        ClickRow(2)
        Ui.Click(AppMain.DTdown)
        Assert.Equal("2,3", Diameters())
        Designs(2)
        Ui.Click(AppMain.DTdelete)
        Assert.Equal("2", Diameters())
    End Sub
End Class
