''' <summary>Set-up shared by the job tests of files, reports, editing and the design list.</summary>
Public Module Jobs
    Private Count As Integer

    ''' <summary>A file name not used before, in a folder of its own.</summary>
    Public Function NewFile(ext As String) As String
        Count += 1
        Return Path.Combine(Directory.CreateDirectory(Path.Combine(ProgramFixture.Home, "jobs")).FullName, "f" & Count & ext)
    End Function

    ''' <summary>One design per diameter (m): Close and Start New, then the Duplicate button for each further design.</summary>
    Public Sub Designs(ParamArray diameters As Double())
        ProgramFixture.Reset()
        For k = 0 To diameters.Length - 1
            If k > 0 Then Ui.Click(AppMain.DTduplicate)
            AllData(51, DsgnActive) = diameters(k)
            CalculateAndLVupdate(DsgnActive)
        Next
        FileNotSaved = False
    End Sub

    ''' <summary>Clicks row n (1 = the first design) of the design list.</summary>
    Public Sub ClickRow(n As Integer)
        AppMain.LVdesignlist.Focus()
        AppMain.LVdesignlist.SelectedItems.Clear()
        AppMain.LVdesignlist.Items(n - 1).Selected = True
        Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>A key press that reaches the main window's key handler.</summary>
    Public Sub Press(k As Keys)
        AppMain.Appmain_keydown(AppMain, New KeyEventArgs(k))
        Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>The vessel diameters of all designs in list order, e.g. "2,3".</summary>
    Public Function Diameters() As String
        Return String.Join(",", Enumerable.Range(6, DsgnLast - 5).Select(Function(i) VesselT(0, i)))
    End Function

    ''' <summary>Answers the next file dialog (Mono's own form) as a user does: types the path, presses Save or Open.</summary>
    Public Sub Answer(file As String)
        Dim t As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Windows.Forms.Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                               If d Is Nothing Then Return
                               t.Stop()
                               d.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                               d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>A project file with one design per diameter, written by the program's FileWrite.</summary>
    Public Function ProjectFile(ParamArray diameters As Double()) As String
        Designs(diameters)
        Dim f = NewFile(".fenvino")
        FileWrite(f)
        Return f
    End Function
End Module

''' <summary>
''' Project files and sessions, then the design-file rules the jobs rest
''' on. File dialogs are answered as a user would (Jobs.Answer), so each job runs from its menu item.
''' </summary>
<Collection("Program")>
Public Class ProjectFileJobTests
    Public Sub New(f As ProgramFixture)
    End Sub

    <Fact>
    Public Sub CloseAndStartNewKeepsTheOldProjectForUndo()
        Designs(2, 3)
        Ui.Click(AppMain.NewProjectToolStripMenuItem)
        Assert.Equal(VesselT(0, 0).ToString(), Diameters())
        Assert.Equal(1, AppMain.LVdesignlist.Items.Count)
        Assert.Equal("", ActiveFileName)
        Assert.Equal("7", File.ReadLines(PathUndoFile)(10)) ' EndI: the two designs closed
    End Sub

    <Fact>
    Public Sub OpenLoadsEveryDesign()
        Dim f = ProjectFile(2, 3)
        Designs(5)
        Answer(f)
        Ui.Click(AppMain.OpenProjectToolStripMenuItem)
        Assert.Equal("2,3", Diameters())
        Assert.Equal(2, AppMain.LVdesignlist.Items.Count)
        Assert.Equal(f, ActiveFileName)
    End Sub

    <Fact>
    Public Sub InsertAppendsDesigns()
        Dim f = ProjectFile(2, 3)
        Designs(5)
        Answer(f)
        Ui.Click(AppMain.InsertExistingProjectToolStripMenuItem)
        Assert.Equal("5,2,3", Diameters())
        Assert.True(FileNotSaved)
        Dim csv = NewFile(".csv")
        File.WriteAllText(csv, "Index, Unit, Value" & vbCrLf & "51,m,4" & vbCrLf)
        ClickRow(1)
        Answer(csv)
        Ui.Click(AppMain.InsertExistingProjectToolStripMenuItem)
        Assert.Equal("5,2,3,4", Diameters())
        Assert.Equal("", AllData(0, 6)) ' the project keeps its (empty) name
    End Sub

    <Fact>
    Public Sub OpenCsvConvertsUnits()
        Dim f = NewFile(".csv")
        File.WriteAllText(f, "Index, Unit, Value" & vbCrLf & "51,inch,100" & vbCrLf & "65,F,68" & vbCrLf)
        KMFileOpen(False, ProjectFile(2, 3))
        Answer(f)
        Ui.Click(AppMain.OpenProjectToolStripMenuItem)
        Assert.Equal(2.54, VesselT(0, 6), 6)
        Assert.Equal(2.54, ConvertDbl(AppMain.TB011vesseldiameter.Text), 6) ' the diameter box shows the diameter read
        Assert.Equal(20, ConvertDbl(AllData(65, 6)), 6)
        Assert.Equal(6, DsgnLast)
        Assert.Equal({"", ""}, {ActiveFileName, AllData(0, 6)}) ' Save asks for a name, now and after the session is restored
    End Sub

    <Fact>
    Public Sub OpenLastSession()
        File.Copy(ProjectFile(2, 3), PathKmFileLastSession, True)
        Designs(5)
        Ui.Click(AppMain.TsOpenLastSession)
        Assert.Equal("2,3", Diameters())
    End Sub

    <Fact>
    Public Sub OpenExamplesIsOfferedAndLoadsTheShippedFile()
        Assert.True(AppMain.TsFileOpenExamples.Enabled)
        Designs(5)
        Ui.Click(AppMain.TsFileOpenExamples)
        Assert.Equal(3, AppMain.LVdesignlist.Items.Count)
        Assert.Equal("", ActiveFileName)
    End Sub

    ''' <summary>The dialog opens in the shipped verification folder (the file is typed by name alone) and the folder used before is kept.</summary>
    <Fact>
    Public Sub OpenVerificationFilesOpensTheShippedDesignAndRestoresTheFolder()
        Dim folder = PathToTheOpenFolder
        Designs(5)
        Assert.True(File.Exists(Path.Combine(PathVerificationFiles, "V01-Rushton-Turbine-Power.fenvino")))
        Answer("V01-Rushton-Turbine-Power.fenvino")
        Ui.Click(AppMain.OpenVerificationFilesMenu)
        Assert.Equal({"1", "Rushton"}, {Diameters(), ImpellerTypeAD(0, 6)})
        ' By hand: baffled and turbulent (Re = 1000 x 3 x 0.3333^2 / 0.001 = 3.3E5), so Po = 5.5 and P = Po rho N^3 D^5.
        Assert.Equal(5.5, ImpPo(0, 6), 6)
        Assert.Equal(5.5 * 1000 * 3 ^ 3 * 0.3333 ^ 5 / 1000, ConvertDbl(AllData(551, 6)), 6)
        Assert.Equal(folder, PathToTheOpenFolder)
    End Sub

    <Fact>
    Public Sub SaveWritesTheProjectUnderItsName()
        Designs(2, 3)
        ActiveFileName = NewFile(".fenvino")
        Ui.Click(AppMain.SaveProjectToolStripMenuItem)
        Dim f = ActiveFileName
        Designs(5)
        KMFileOpen(False, f)
        Assert.Equal("2,3", Diameters())
        Assert.Equal(f, AllData(0, 6))
    End Sub

    <Fact>
    Public Sub SaveAsNamesTheProjectAndKeepsProjectInfoInTheFirstDesignOnly()
        Designs(2, 3)
        AllData(16, 7) = "stale"
        Dim f = NewFile(".fenvino")
        Answer(f)
        Ui.Click(AppMain.SaveProjectAsToolStripMenuItem)
        Assert.Equal(f, ActiveFileName)
        Assert.Equal("", AllData(16, 7))
        Assert.Equal(f, File.ReadLines(f)(18)) ' first value: row 0 of design 1, the file name
    End Sub

    <Fact>
    Public Sub SaveActiveDesignOnlyWritesOneDesign()
        Dim p = ProjectFile(2, 3)
        KMFileOpen(False, p)
        ClickRow(1)
        Dim f = NewFile(".fenvino")
        Answer(f)
        Ui.Click(AppMain.SaveActiveDesignMenuItem)
        Assert.Equal({p, p}, {ActiveFileName, AllData(0, 6)}) ' the open project keeps its name
        ClickRow(2)
        f = NewFile(".fenvino")
        Answer(f)
        Ui.Click(AppMain.SaveActiveDesignMenuItem)
        Assert.Equal({"V0.01", "6"}, {File.ReadLines(f)(1), File.ReadLines(f)(10)})
        KMFileOpen(False, f)
        Assert.Equal("3", Diameters())
    End Sub

    ''' <summary>Project info goes to the first design, notes to the active one; every line break, a leading one too, is stored as [NL].</summary>
    <Fact>
    Public Sub FileInfoIsStoredWithTheFirstDesign()
        Designs(2, 3)
        Ui.Click(AppMain.TsFileProperties)
        Assert.Same(AppMain.TabProject, AppMain.TabControlProcess.SelectedTab)
        Ui.Enter(AppMain.TB001projectname, "Plant 4")
        Ui.Enter(AppMain.TB007projectdescription, vbCrLf & "line 1" & vbCrLf & "line 2")
        Ui.Enter(AppMain.TB009UserNotes, vbCrLf & "note")
        Assert.Equal({"Plant 4", "[NL]line 1[NL]line 2", "[NL]note"}, {AllData(16, 6), AllData(22, 6), AllData(27, 7)})
    End Sub

    <Fact>
    Public Sub RestoreLastSessionSettingIsUsedAtLaunch()
        Dim was = AppMain.TsRestoreLastSession.Checked
        Ui.Click(AppMain.TsRestoreLastSession)
        Assert.NotEqual(was, AppMain.TsRestoreLastSession.Checked)
        File.Copy(ProjectFile(2, 3), PathKmFileLastSession, True)
        File.Create(PathRestoreLastSession).Dispose() ' the marker Exit leaves for a checked item
        Designs(5)
        Starting = True
        RestoreLastSession() ' as Main does at launch
        Starting = False
        File.Delete(PathRestoreLastSession)
        Assert.Equal("2,3", Diameters())
        Assert.True(AppMain.TsRestoreLastSession.Checked)
        AppMain.TsRestoreLastSession.Checked = was
    End Sub

    <Fact>
    Public Sub DataFolderChoiceIsKeptAsMarker()
        Ui.Click(AppMain.TsStartInFolder)
        Assert.Equal(PathStartInFolder, PathToTheOpenFolder)
        Assert.True(File.Exists(PathUseStartInFolder))
        Ui.Click(AppMain.TsUserFenviNo)
        Assert.Equal(Path.Combine(ProgramFixture.Home, "FenviNo"), PathToTheOpenFolder)
        Assert.False(File.Exists(PathUseStartInFolder))
    End Sub

    <Fact>
    Public Sub ConfirmClosingSettingIsKeptAsMarker()
        For k = 1 To 2
            Ui.Click(AppMain.TsConfirmOverwrite)
            Assert.NotEqual(AppMain.TsConfirmOverwrite.Checked, File.Exists(PathConfirmClose))
        Next
    End Sub

    ''' <summary>FileWrite and FileRead: every cell goes back to its column and row, text with commas and line breaks included.</summary>
    <Fact>
    Public Sub FileReadReturnsWhatFileWroteAndShiftsAnInsert()
        Designs(2, 3)
        AllData(650, 7) = "a, b [NL] c"
        Dim f = NewFile(".fenvino")
        FileWrite(f)
        Designs(5)
        FileRead(f, 0)
        Assert.Equal({"2", "3", "a, b [NL] c", "7", "7"}, {AllData(51, 6), AllData(51, 7), AllData(650, 7), CStr(DsgnLast), CStr(DsgnActive)})
        FileRead(f, 2)
        Assert.Equal({"2", "3", "a, b [NL] c", "9"}, {AllData(51, 8), AllData(51, 9), AllData(650, 9), CStr(DsgnLast)})
    End Sub

    ''' <summary>Opening keeps the designs up to the first one without a vessel diameter; a file that is no design file changes nothing.</summary>
    <Fact>
    Public Sub OpenStopsAtAnEmptyDesignAndIgnoresOtherFiles()
        Designs(2, 3, 4)
        AllData(51, 7) = "0"
        Dim f = NewFile(".fenvino")
        FileWrite(f)
        KMFileOpen(False, f)
        Assert.Equal("2", Diameters())
        Dim other = NewFile(".fenvino")
        File.WriteAllText(other, "Something else" & vbCrLf)
        FileRead(other, 0)
        Assert.Equal("2", Diameters())
    End Sub
End Class
