Imports System.IO
Imports FenviNo.InterfaceSetCaptionsAndUnits
Imports FenviNo.InterfaceStringFunctions

Module FileManagement

    Dim FileVersionRead As String = ""

    Public Sub StatusBarFileName()      'Show Filename in Statusbar
        AppMain.ToolStripStatusLabel1.Text = ActiveFileName
    End Sub

    Public Sub SetNewOpenFolderPath(NameOfFolder As String)
        ' A folder that does not exist, or an empty name, keeps the previous path.
        If Directory.Exists(NameOfFolder) Then PathToTheOpenFolder = NameOfFolder
    End Sub

    Public Sub KMFileSaveAs()           'Save File As
        AppMain.SaveFileDialogFenviNo.Title = "Save FenviNo Project"
        AppMain.SaveFileDialogFenviNo.DefaultExt = "fenvino"
        AppMain.SaveFileDialogFenviNo.Filter = "FenviNo files|*.fenvino|All files|*.*"
        ' Display dialog box
        AppMain.SaveFileDialogFenviNo.InitialDirectory = PathToTheOpenFolder
        AppMain.SaveFileDialogFenviNo.FileName = Path.GetFileName(ActiveFileName)
        If AppMain.SaveFileDialogFenviNo.ShowDialog() <> DialogResult.Cancel Then 'Sluit af bij Cancel   
            Dim FileWriteName As String = AppMain.SaveFileDialogFenviNo.FileName
            Dim OldFileNameInRow0 = AllData(0, 6)
            ' Row 0 of the first design holds the project file name and is saved with the data, so
            ' it is set before FileWrite.
            AllData(0, 6) = FileWriteName
            ClearUnusedProjectInfoFields()
            Try
                FileWrite(FileWriteName)
                ActiveFileName = FileWriteName
                ActiveFileNameShort = Path.GetFileName(ActiveFileName)
                SetNewOpenFolderPath(Path.GetDirectoryName(ActiveFileName))
                StatusBarFileName()
                ' Reached only when FileWrite returned without an exception.
                FileNotSaved = False
            Catch ex As Exception
                AllData(0, 6) = OldFileNameInRow0
                MessageBox.Show("Error saving the file. Access to the file was denied.", "File Save Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' List rows start at design column 6, so column 10 is row 4. The index is clamped to no
        ' less than 0 and no more than the last row.
        AppMain.LVdesignlist.EnsureVisible(Math.Max(0, CInt(Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1))))
    End Sub

    Public Sub KMFileSave()             'Save File 
        If ActiveFileName = "" Then 'Dit kan als een project niet uit een file vantt 
            KMFileSaveAs()
        Else
            Try
                AllData(0, 6) = ActiveFileName
                FileWrite(ActiveFileName)
            Catch ex As Exception
                MessageBox.Show("Error saving the file. Access to the file was denied.", "File Save Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        AppMain.LVdesignlist.EnsureVisible(Math.Max(0, CInt(Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1))))
    End Sub

    Public Sub KMFileClose()           'Close File 
        'All data from forms is stored in AllData when leaving form

        Dim oldInputvaluesAreBeingSetProgrammatically As Boolean = InputValuesAreBeingSetProgrammatically
        ' The previous value is restored at the end, so a caller that already set the flag keeps
        ' it.
        InputValuesAreBeingSetProgrammatically = True

        Starting = True 'setting this value to true to prevent execution of code on setting values or entering into textboxes
        ' With no active file name, the next KMFileSave goes through KMFileSaveAs.
        ActiveFileName = ""
        AppMain.DrawingMessage.Text = ""
        AppMain.DrawingMessage2.Text = ""
        AppMain.DrawingCaption.Text = ""
        BlankTextFieldsInForms()
        FillImpellerStyleLists()

        AppMain.CB061nrblades1.Items.Clear()
        AppMain.CB062nrblades2.Items.Clear()
        AppMain.CB063nrblades3.Items.Clear()
        AppMain.CB064nrblades4.Items.Clear()
        AppMain.CB061nrblades1.Text = ""        'Dit moet eerst
        AppMain.CB062nrblades2.Text = ""
        AppMain.CB063nrblades3.Text = ""
        AppMain.CB064nrblades4.Text = ""

        AppMain.CB071pumpdir1.Items.Clear()
        AppMain.CB072pumpdir2.Items.Clear()
        AppMain.CB073pumpdir3.Items.Clear()
        AppMain.CB074pumpdir4.Items.Clear()
        AppMain.CB071pumpdir1.Text = ""        'Dit moet eerst
        AppMain.CB072pumpdir2.Text = ""
        AppMain.CB073pumpdir3.Text = ""
        AppMain.CB074pumpdir4.Text = ""

        AppMain.RbBafflesManual.Checked = False
        AppStarting(False)

        FillLVdesignList()
        StatusBarFileName()
        ' 6 is the first design column.
        DsgnActive = 6
        CalculateAll(DsgnActive)
        DrawTankSketch(DsgnActive, 0)

        ' A blank project keeps no file name in row 0 of the first design.
        AllData(0, 6) = ""

        Starting = False
        InputValuesAreBeingSetProgrammatically = oldInputvaluesAreBeingSetProgrammatically


    End Sub

    Public Sub KMFileSaveActiveDesign() 'Save Active design File As
        AppMain.SaveFileDialogFenviNo.Title = "Save Active Design Only"
        AppMain.SaveFileDialogFenviNo.DefaultExt = "fenvino"
        AppMain.SaveFileDialogFenviNo.Filter = "FenviNo files|*.fenvino|All files|*.*"
        ' Display dialog box
        AppMain.SaveFileDialogFenviNo.InitialDirectory = PathToTheOpenFolder
        ' ActiveFileName is put back at the end, so exporting one design does not switch the open
        ' project.
        Dim place_holder = ActiveFileName
        Dim OpenFileNameBase = Path.GetFileName(ActiveFileName)
        ' Only the lower-case extension is stripped. Plant.fenvino with active column 8 suggests
        ' Plant_003.
        OpenFileNameBase = OpenFileNameBase.Replace(".fenvino", "")
        OpenFileNameBase = OpenFileNameBase + "_" + Format(DsgnActive + 1 - 6, "000")
        AppMain.SaveFileDialogFenviNo.FileName = OpenFileNameBase
        If AppMain.SaveFileDialogFenviNo.ShowDialog() <> DialogResult.Cancel Then 'Sluit af bij Cancel   
            OpenFileNameBase = AppMain.SaveFileDialogFenviNo.FileName
            FileWriteActiveDesign(OpenFileNameBase)
        End If
        AppMain.LVdesignlist.EnsureVisible(Math.Max(0, CInt(Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1))))
        ActiveFileName = place_holder
    End Sub

    Public Sub FileWrite(FileWriteName As String)        'Store data in File
        Dim i, j As Integer

        Dim sw As System.IO.StreamWriter
        sw = New System.IO.StreamWriter(FileWriteName)
        Try

        ' FileRead never checks the label lines and reads every value by position, so keep this
        ' sequence in step with FileRead.
        sw.WriteLine("FenviNo")
        sw.WriteLine(KmVersion)
        ' Written in the current culture's format; FileRead skips this line.
        sw.WriteLine(Date.Now)
        sw.WriteLine("Metric")
        sw.WriteLine(MetricUnits)
        sw.WriteLine("DesignActive")
        sw.WriteLine(DsgnActive)
        sw.WriteLine("StartI")
        sw.WriteLine(6)
        sw.WriteLine("EndI")
        sw.WriteLine(DsgnLast)
        sw.WriteLine("StartJ")
        sw.WriteLine("0")
        sw.WriteLine("EndJ")
        ' Rows 0 to 2200 are always written in full. FileRead stores this value to recognise older
        ' files with fewer rows.
        sw.WriteLine(2200)
        sw.WriteLine("DataStart")

        ' Each design column takes 2201 triplets of three lines, which is 6603 lines. Columns 6 to
        ' 15 give 66030 lines between DataStart and DataEnd.
        For i = 6 To DsgnLast
            For j = 0 To 2200
                sw.WriteLine(i)
                sw.WriteLine(j)
                sw.WriteLine(AllData(j, i))
            Next
        Next

        sw.WriteLine("DataEnd")

        Finally
            sw.Close()
            sw.Dispose()
        End Try

    End Sub 'FileWrite

    Public Sub FileWriteActiveDesign(FileWriteName As String)        'Store data for active design in file
        Dim i As Integer
        Dim sw As StreamWriter = New System.IO.StreamWriter(FileWriteName)

        sw.WriteLine("FenviNo")
        ' A fixed version text, so a reopened single-design export never contains 2024 or 2025 and
        ' skips the version-specific upgrades in KMFileOpen.
        sw.WriteLine("V0.01")
        sw.WriteLine(Date.Now)
        sw.WriteLine("Metric")
        sw.WriteLine(MetricUnits)
        sw.WriteLine("DesignActive")
        sw.WriteLine(6)
        sw.WriteLine("StartI")
        sw.WriteLine(6)
        sw.WriteLine("EndI")
        sw.WriteLine(6)
        sw.WriteLine("StartJ")
        sw.WriteLine("0")
        sw.WriteLine("EndJ")
        sw.WriteLine(2200)
        sw.WriteLine("DataStart")
        For i = 0 To 2200
            ' The active design is always stored as column 6. Opening the file makes it the first
            ' design, and inserting it appends it after the last one.
            sw.WriteLine(6)
            sw.WriteLine(i)
            If i >= 10 And i <= 22 Then
                'probleemgeval bij multi design 
                'als een nieuwe shaft toegevoegd wordt hoofd naam blijft dezelfde,
                'Nummer past zich automatisch aan. Maar bijbehorende data kan
                'verkeerd zijn
                sw.WriteLine(AllData(i, 6))
            Else
                sw.WriteLine(AllData(i, DsgnActive))
            End If

        Next
        sw.WriteLine("DataEnd")

        sw.Close()
        sw.Dispose()
    End Sub 'FileWriteActiveDesign

    Public Sub FileRead(FileReadName As String, coloffset As Integer) 'Read File
        Dim i, j, Starti, Endi, Startj, Endj, kol, row As Integer

        'Program only reads fenvino file. lastsession.fenvino or examples.kamix

        Dim sr As New StreamReader(FileReadName)

        ' A first line other than FenviNo returns without touching AllData or any setting;
        ' KMFileOpen still goes on with the state it prepared.
        If sr.ReadLine() <> "FenviNo" Then
            sr.Close()
            sr.Dispose()
            Exit Sub
        End If

        ' Kept for KMFileOpen, which tests it for the substrings 2024 and 2025 to apply
        ' version-specific upgrades.
        FileVersionRead = sr.ReadLine() 'Version
        sr.ReadLine() 'Date
        sr.ReadLine() 'Units 
        ' The header is read by position and its label lines are skipped unchecked, so the order
        ' written in FileWrite must not change. These values are parsed outside the Try below, so
        ' bad text throws to the caller.
        Try
        MetricUnits = CBool(sr.ReadLine()) 'Units VALUE
        sr.ReadLine() ''DesignActive THIS PROBABLY MUCH CHANGE AS A RESULT OF CLICKS ON GRAPH SO CANNOT BE EASILY STORED RE LOSING CHANGES
        ' coloffset shifts every stored column when a file is inserted behind the existing
        ' designs. An offset of 5 maps file column 6 to column 11.
        DsgnActive = CInt(sr.ReadLine()) + coloffset 'DesignActive VALUE
        sr.ReadLine() ''StartI
        Starti = CInt(sr.ReadLine()) 'StartI VALUE  
        sr.ReadLine() ''EndI
        Endi = CInt(sr.ReadLine()) ' EndI VALUE 
        DsgnLast = Endi + coloffset
        sr.ReadLine() ''Startj
        Startj = CInt(sr.ReadLine()) 'StartJ VALUE
        sr.ReadLine() ''EndJ
        Endj = CInt(sr.ReadLine()) 'EndJ VALUE
        ' The last row index in the file. KMFileOpen treats 1700 or less as an older layout and
        ' fills the newer rows from default design 0.
        AllDataNrRowsReadFromFile = Endj
        sr.ReadLine() ''DataStart
        Catch ex As Exception
            sr.Close()
            sr.Dispose()
            Throw
        End Try

        ' Designs are kept to columns 6 to 134, although cells are accepted up to column 135.
        DsgnLast = Math.Max(6, Math.Min(DsgnLast, 134))
        DsgnActive = Math.Max(6, Math.Min(DsgnActive, 134))
        Try
            ' The loops consume exactly (EndI - StartI + 1) * (EndJ - StartJ + 1) triplets as the
            ' header declares, not until DataEnd. A single-design file holds 1 * 2201 triplets.
            For i = Starti To Endi
                For j = Startj To Endj
                    kol = CInt(sr.ReadLine()) + coloffset
                    row = CInt(sr.ReadLine())

                    ' Out-of-range cells still have their value line read and dropped, so the
                    ' column, row, value triplets stay aligned for the rest of the file.
                    If kol <= 135 And row <= 2200 Then
                        AllData(row, kol) = sr.ReadLine
                    Else
                        sr.ReadLine()
                    End If
                Next
            Next

            sr.Close()
            sr.Dispose()
        Catch ex As Exception
            sr.Close()
            sr.Dispose()
        End Try

    End Sub 'FileRead

    Public Sub KMFileSaveReportAs() 'Save Report As

        Dim temp_str_ As String
        Dim FilenameString, TempPathForHtmlFileString As String
        FilenameString = ActiveFileName
        TempPathForHtmlFileString = PathFileTemporaryHTMLreport

        AppMain.SaveFileDialogFenviNo.Title = "Save FenviNo Report"
        AppMain.SaveFileDialogFenviNo.DefaultExt = "HTML"
        AppMain.SaveFileDialogFenviNo.Filter = "HTML files|*.HTML|All files|*.*"
        ' Display dialog box
        AppMain.SaveFileDialogFenviNo.InitialDirectory = PathToTheOpenFolder
        ' With no open file, the suggested name is only the suffix, such as _001.
        temp_str_ = Replace(ActiveFileName, ".fenvino", "")
        temp_str_ = temp_str_ + "_" + Format(DsgnActive + 1 - 6, "000")
        AppMain.SaveFileDialogFenviNo.FileName = Path.GetFileName(temp_str_)

        If AppMain.SaveFileDialogFenviNo.ShowDialog() <> DialogResult.Cancel Then 'Sluit af bij Cancel
            ' The temporary report path is redirected to the chosen file while WriteReportFile
            ' runs, and it is restored on both exits.
            PathFileTemporaryHTMLreport = AppMain.SaveFileDialogFenviNo.FileName
            CalculateAll(DsgnActive)

            Try
                ' A locked file or a failed delete goes to the Catch, which shows a message and leaves.
                If File.Exists(AppMain.SaveFileDialogFenviNo.FileName) Then
                    File.Delete(AppMain.SaveFileDialogFenviNo.FileName)
                End If
                Dim NrBefore As Integer = ReportFileNrBeingDisplayed
                WriteReportFile(DsgnActive, True, True, "") 'Run with reportonly
                ' WriteReportFile catches its own failures and only moves the file number on.
                If ReportFileNrBeingDisplayed <> NrBefore Then Throw New IOException("The report was not written.")
            Catch ex As Exception
                PathFileTemporaryHTMLreport = TempPathForHtmlFileString 'restore temp path.
                MessageBox.Show("Error saving the report file.", "File Save Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

        End If

        PathFileTemporaryHTMLreport = TempPathForHtmlFileString 'restore temp path.
        ActiveFileName = FilenameString 'restore.
    End Sub

    Public Sub KMFileSaveDesignListAs() 'Save Design List

        Dim Temp_FilenameString, OpenFileNameBase As String

        Temp_FilenameString = ActiveFileName

        CalculateAndLVupdate(DsgnActive)

        AppMain.SaveFileDialogFenviNo.Title = "Save FenviNo Design List"
        AppMain.SaveFileDialogFenviNo.DefaultExt = "HTML"
        AppMain.SaveFileDialogFenviNo.Filter = "HTML files|*.HTML|All files|*.*"
        ' Display dialog box
        AppMain.SaveFileDialogFenviNo.InitialDirectory = PathToTheOpenFolder
        OpenFileNameBase = Replace(ActiveFileName, ".fenvino", "")
        OpenFileNameBase = OpenFileNameBase + "_DesignList"
        AppMain.SaveFileDialogFenviNo.FileName = Path.GetFileName(OpenFileNameBase)
        If AppMain.SaveFileDialogFenviNo.ShowDialog() <> DialogResult.Cancel Then 'Sluit af bij Cancel   
            OpenFileNameBase = AppMain.SaveFileDialogFenviNo.FileName
            CalculateAndLVupdate(DsgnActive)

            Try
                If File.Exists(AppMain.SaveFileDialogFenviNo.FileName) Then
                    File.Delete(AppMain.SaveFileDialogFenviNo.FileName)
                End If
                SaveDesignListFile(OpenFileNameBase)
            Catch ex As Exception
                MessageBox.Show("Error saving the design list file.", "File Save Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

        End If

        ActiveFileName = Temp_FilenameString 'restore.
    End Sub

    Public Sub KMFileSaveDrawingAs()
        Dim FilenameString As String = ActiveFileName
        AppMain.SaveFileDialogFenviNo.Title = "Save FenviNo Drawing"
        AppMain.SaveFileDialogFenviNo.DefaultExt = "png"
        AppMain.SaveFileDialogFenviNo.Filter = "png files|*.png|All files|*.*"
        ' Display dialog box
        AppMain.SaveFileDialogFenviNo.InitialDirectory = PathToTheOpenFolder
        AppMain.TabControlRight.SelectTab(0)

        CalculateAndLVupdate(DsgnActive)

        Dim OpenFileNameBase = Replace(ActiveFileName, ".fenvino", "")
        OpenFileNameBase = OpenFileNameBase + "_" + Format(DsgnActive + 1 - 6, "000")
        AppMain.SaveFileDialogFenviNo.FileName = Path.GetFileName(OpenFileNameBase)
        If AppMain.SaveFileDialogFenviNo.ShowDialog() <> DialogResult.Cancel Then 'Sluit af bij Cancel   
            OpenFileNameBase = AppMain.SaveFileDialogFenviNo.FileName
            Try
                If File.Exists(OpenFileNameBase) Then
                    File.Delete(OpenFileNameBase)
                End If
                ' A missing background image or a failed save also ends in the Catch, which shows a message.
                AppMain.TankSketch.BackgroundImage.Save(OpenFileNameBase)
            Catch ex As Exception
                MessageBox.Show("Error saving the drawing file.", "File Save Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
        ActiveFileName = FilenameString
    End Sub

    Public Sub KMFileOpen(insertfile As Boolean, FileNameProvided As String) 'Open File with input as optional. Not perfrmed at startup
        Dim ConvertOldGasketData As Boolean = False
        Dim i0, j0, i, j As Integer
        Dim FileName As String = ""
        Dim coloffset As Integer = 0
        'IF insertfile=true then a file is inserted after the last design
        Dim oldmetricunits = MetricUnits 'Otherwise an file containing exampless data stored in english units cannot be opened in metric units

        If FileNameProvided = "" Then
            AppMain.OpenFileDialogFenviNo.InitialDirectory = PathToTheOpenFolder
            AppMain.OpenFileDialogFenviNo.FileName = "*.fenvino"   'Met joker
            If AppMain.OpenFileDialogFenviNo.ShowDialog() = DialogResult.Cancel Then 'Sluit af bij Cancel
                AppMain.LVdesignlist.EnsureVisible(Math.Max(0, CInt(Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1))))
                Exit Sub
            End If
        End If

        ' Set only after a cancelled dialog has already returned, so cancelling never leaves
        ' Starting set.
        Starting = True

        ' Inserted designs start right after the last one. DsgnLast 8 gives offset 3, and file
        ' column 6 lands in column 9.
        If insertfile Then coloffset = DsgnLast - 6 + 1 'Opens at the end

        If (FileNameProvided = "") Or (Not File.Exists(FileNameProvided)) Then
            FileName = AppMain.OpenFileDialogFenviNo.FileName
            ActiveFileNameShort = AppMain.OpenFileDialogFenviNo.SafeFileName
            SetNewOpenFolderPath(Path.GetDirectoryName(FileName))
        Else
            FileName = FileNameProvided
        End If

        AppMain.TabControlProcess.Visible = True
        'AllData is not cleared when insertfile=true. 

        If Not insertfile Then
            ' A fresh open wipes every column, including default design 0 and columns 2 to 5,
            ' before design 0 is rebuilt and copied to column 6.
            For i0 = 0 To 2200
                For j0 = 0 To 135
                    AllData(i0, j0) = ""
                Next
            Next
            DsgnActive = 6
            DsgnLast = 6
            AppMain.DrawingMessage.Text = ""
            AppMain.DrawingMessage2.Text = ""
            AppMain.DrawingCaption.Text = ""
            BlankTextFieldsInForms()

            FillAllDataDefaultDesign(0)
            AllDataCopyDesign(0, DsgnActive)

            AppMain.RbBafflesManual.Checked = True
            AppMain.CK031bafflegeo1.Enabled = False
            AppMain.CK032bafflegeo2.Enabled = False
            AppMain.CK033bafflegeo3.Enabled = False
            AppMain.CK034bafflegeo4.Enabled = False
            AppMain.CB027bafflestyle1.SelectedItem = "None"
            FillFormsFromAllData(DsgnActive)
            FillLVdesignList()

            AppMain.TabControlProcess.SelectedTab = AppMain.TabApplication
            AppMain.TabControlProcess.Refresh()
        End If

        ' The test looks for .CSV anywhere in the upper-cased path, not only at the end.
        If FileName.ToUpper.Contains(".CSV") Then
            UpdateDrawingOnLvDesignListChange = False
            If insertfile Then
                ' ChangeActiveDesign does nothing while Starting, and the CSV goes into the new design.
                Starting = False
                ChangeActiveDesign(DsgnLast, True)
                If DsgnLast < 134 Then
                    LVinsertDesign(0)
                    CalculateAndLVupdateNoDrawing(DsgnActive)
                End If
                FillLVdesignList()
            Else
                DsgnActive = 6
                DsgnLast = 6
                ActiveFileName = "" ' a CSV is no project file: Save asks for a name
            End If

            CSVFileRead(FileName, DsgnActive)
            CalculateAndLVupdateNoDrawing(DsgnActive)
            Starting = False
            InputValuesAreBeingSetProgrammatically = False
            UpdateDrawingOnLvDesignListChange = True
            DrawTankSketch(DsgnActive, 0)
            ' The CSV path leaves here. It skips the upgrades, the default refill and the copies
            ' into columns 2 to 5 that follow for FenviNo files.
            Exit Sub
        Else 'Continuing with FenviNo file processing

            FileRead(FileName, coloffset)

            If FileName.Contains("Examples.fenvino") Then
                'This avoid that examples (stored in engliish units) will be opened in metric units
                MetricUnits = oldmetricunits
            End If

            SetAllCaptionsToCorrectUnits(MetricUnits)

            'Only change activefilename when not inserting
            If Not FileName.Contains("LastSession.fenvino") And Not FileName.Contains("ExamplesKMS.fenvino") And Not FileName.Contains("Examples.fenvino") And Not insertfile Then
                AllData(0, 6) = FileName 'Current file name
            End If

            DsgnLast = Math.Min(DsgnLast, 134)

            'Only keep designs up to empty tank.
            Dim nrcoldata As Integer

            For i = 6 To DsgnLast
                nrcoldata = i
                ' Designs are kept up to the first one with a vessel T of zero or less. That
                ' design and all later ones are dropped, and the stored file name is cleared. If
                ' column 6 itself is empty, DsgnLast stays 6.
                If VesselT(0, i) <= 0 Then
                    AllData(0, 6) = ""
                    nrcoldata = i - 1
                    Exit For
                End If
            Next

            If nrcoldata < DsgnLast Then
                DsgnLast = Math.Max(6, nrcoldata)
                DsgnActive = Math.Min(DsgnActive, DsgnLast)
            End If

            For i = 6 To DsgnLast
                If AllData(218, i) = "Drive Set 1" Then AllData(218, i) = "Main Drive" 'Correction to rename to "Main Drive" for drive1, 
                If AllData(236, i) = "Drive Set 1" Then AllData(236, i) = "Main Drive" 'Correction to rename to "Main Drive" for drive1, 
                If AllData(254, i) = "Drive Set 1" Then AllData(254, i) = "Main Drive" 'Correction to rename to "Main Drive" for drive1, 
                If AllData(272, i) = "Drive Set 1" Then AllData(272, i) = "Main Drive" 'Correction to rename to "Main Drive" for drive1, 

                If AllData(218, i) = "Drive Set 2" Then AllData(218, i) = "Drive 2" 'Correction to rename 
                If AllData(236, i) = "Drive Set 2" Then AllData(236, i) = "Drive 2" 'Correction to rename 
                If AllData(254, i) = "Drive Set 2" Then AllData(254, i) = "Drive 2" 'Correction to rename 
                If AllData(272, i) = "Drive Set 2" Then AllData(272, i) = "Drive 2" 'Correction to rename 

                If AllData(218, i) = "Drive Set 3" Then AllData(218, i) = "Drive 3" 'Correction to rename 
                If AllData(236, i) = "Drive Set 3" Then AllData(236, i) = "Drive 3" 'Correction to rename 
                If AllData(254, i) = "Drive Set 3" Then AllData(254, i) = "Drive 3" 'Correction to rename 
                If AllData(272, i) = "Drive Set 3" Then AllData(272, i) = "Drive 3" 'Correction to rename 

                If AllData(218, i) = "Drive Set 4" Then AllData(218, i) = "Drive 4" 'Correction to rename 
                If AllData(236, i) = "Drive Set 4" Then AllData(236, i) = "Drive 4" 'Correction to rename 
                If AllData(254, i) = "Drive Set 4" Then AllData(254, i) = "Drive 4" 'Correction to rename 
                If AllData(272, i) = "Drive Set 4" Then AllData(272, i) = "Drive 4" 'Correction to rename 
            Next

            For i = 6 To DsgnLast

                If AllData(55, i) = "1:1.9 Elliptical" Then AllData(55, i) = "Elliptical"
                If AllData(58, i) = "1:1.9 Elliptical" Then AllData(58, i) = "Elliptical"
            Next


            For i = 6 To DsgnLast

                ' The factor is 1.34102209 hp per kW, so 10 kW gives 13.41 hp. The kW rows are 400
                ' + 20j and the hp rows 401 + 20j for drives 0 to 3. The value in the current unit
                ' system is the source.
                If MetricUnits Then 'Need to convert old drive power values
                    AllData(401, i) = 1.34102209 * DriveKW(0, i)
                    AllData(421, i) = 1.34102209 * DriveKW(1, i)
                    AllData(441, i) = 1.34102209 * DriveKW(2, i)
                    AllData(461, i) = 1.34102209 * DriveKW(3, i)

                Else
                    AllData(400, i) = DriveHP(0, i) / 1.34102209
                    AllData(420, i) = DriveHP(1, i) / 1.34102209
                    AllData(440, i) = DriveHP(2, i) / 1.34102209
                    AllData(460, i) = DriveHP(3, i) / 1.34102209
                End If

            Next

            ''GASKETS werden fout beantwoord bij eerste lockbaar gemaakt 
            If ConvertOldGasketData AndAlso (FileVersionRead.Contains("2024") Or FileVersionRead.Contains("2025")) Then 'populate gasket thickness only for versions 2024 and 2025
                For i = 6 To DsgnLast
                    If ConvertBool(AllData(1901, i)) Then
                        AllData(2046, i) = True
                    End If
                Next
            End If

            For i = 6 To DsgnLast
                ' An empty row 1856 marks a file from before the gasket mode rows. Row 290 true
                ' meant manual gaskets, otherwise automatic; rows 289 and 290 are set as an
                ' exclusive pair.
                If AllData(1856, i) = "" Then
                    AllData(1857, i) = False 'This is a new cell not in older versions, introduced to control the gasket lockable code

                    If Not ConvertBool(AllData(290, i)) Then 'was automatic gaskets
                        AllData(289, i) = True   'Update for automatic
                        AllData(290, i) = False
                        AllData(1855, i) = False
                        AllData(1856, i) = "Automatic"
                    Else 'False
                        AllData(289, i) = False
                        AllData(290, i) = True   'Update for manual
                        AllData(1855, i) = False
                        AllData(1856, i) = "Manual"
                    End If 'is Manual gasket
                End If
            Next

            For i = 6 To DsgnLast 'Fill OpenShaft opening if not filled in

                ' Shaft 1's opening is copied into 1474 first so the blank default below also
                ' covers it. It is then copied back to row 39 so both rows agree.
                AllData(1474, i) = AllData(39, i)

                For j = 0 To 3
                    ' Rows 1415 + 9j hold one flag per shaft j. Side-entering drives always get it
                    ' and lose the steady bearing in row 407 + 20j.
                    If ShaftDesignAuto(j, i) Or DriveShaftSteadyBearing(j, i) Then AllData(1415 + 9 * j, i) = "True"
                    If DriveStyle(j, i) = "Side Entering" Then
                        AllData(1415 + 9 * j, i) = "True"
                        AllData(407 + j * 20, i) = False 'STeady bearing can only be false when side enter
                    End If
                    If AllData(1474 + j, i) = "" Then AllData(1474 + j, i) = "None - Open"
                    If AllData(1478 + j, i) = "" Then AllData(1478 + j, i) = "Automatic"
                Next

                If AllData(653, i).Contains("Immiscible") Then AllData(653, i) = "Immiscible / Dispersion"

                If AllData(1495, i) = "" Then AllData(1495, i) = False
                AllData(39, i) = AllData(1474, i) 'set allData to the shaftopening of shaft 1
                SetStandardShaftMaterialProperties(i)
                AllData(1629, i) = False
                ' Viscosity is taken from default design 0 only when the fluid name in row 1089
                ' equals design 0's.
                If AllData(1089, i) = AllData(1089, 0) Then AllData(1742, i) = AllData(1742, 0) 'If same fluid as standard designs (methanol) use same viscosity

                'For old files set some earlier values to true
                AllData(209, i) = True ''Toon scalemixintensity als default waarde niet is overruled 

                ' Files ending at row 1700 or earlier lack rows 1676 to 1712, so these are filled
                ' from default design 0. Without heat transfer, jacket rows 175 to 207 and row
                ' 1089 are filled as well.
                If AllDataNrRowsReadFromFile <= 1700 Then
                    For j = 1676 To 1712
                        AllData(j, i) = AllData(j, 0)
                    Next j

                    If Not HeatTransfer(i) Then 'add older jacket value 
                        For j = 175 To 207
                            AllData(j, i) = AllData(j, 0)
                        Next j
                        j = 1089
                        AllData(j, i) = AllData(j, 0)
                    End If

                    If HeatTransfer(i) Then 'give  price values a blanc caption
                        AllData(1709, i) = "" 'No name for AC currency price
                        AllData(1710, i) = "" 'No name for AC dimension price
                        AllData(1711, i) = "" 'No name for AC weight price

                    End If
                End If
            Next 'i

            ' Clamped to 135 here and to 134 after the calculations below.
            DsgnActive = Math.Min(DsgnActive, 135)
            DsgnActive = Math.Max(DsgnActive, 6)

            ' Called with DsgnLast already truncated, so only the kept designs are converted.
            ReplaceUnavailableImpellers()

            'At this point the impeller array pointer is still not known but checking the most recent change to make sure to accept all designs.
            For j = 0 To 3
                For i = 6 To DsgnLast
                    ' Every impeller's drive assignment, in rows 218 + 18j and 661 + 18j, becomes
                    ' Main Drive whatever the file held.
                    AllData(218 + 18 * j, i) = "Main Drive"
                    AllData(661 + 18 * j, i) = "Main Drive"
                    AllData(1494, i) = False 'No calculations auto
                Next
            Next

            For j = 0 To 7 'Remove impcategouries when ImpType no longer present.
                For i = 6 To DsgnLast
                    ' Only the General and Disk Turbine categories are kept. Any other category
                    ' resets both the category row and the type row of that impeller.
                    If AllData(214 + ImpAllDataOffset(j, i), i) <> "General" And AllData(214 + ImpAllDataOffset(j, i), i) <> "Disk Turbine" Then '"An older option was removed "
                        AllData(214 + ImpAllDataOffset(j, i), i) = "General"
                        AllData(215 + ImpAllDataOffset(j, i), i) = "High Efficiency"
                    End If
                Next

            Next

            For j = 1 To 3
                For i = 6 To DsgnLast 'UpdateDesignList 
                    ' Rows 416, 436 and 456 are reset; row 396 keeps its value.
                    AllData(396 + 20 * j, i) = "FALSE" 'Set all older values to false to correct AllData incosistency
                Next
            Next

            For j = 0 To 3
                For i = 6 To DsgnLast 'UpdateDesignList 
                    If AllData(397 + 20 * j, i) = "Side Entering" Then AllData(397 + 20 * j, i) = "Top Entering" 'This option was removed
                    AllData(412 + 20 * j, i) = "TRUE"
                    AllData(413 + 20 * j, i) = "" 'This option was removed
                    AllData(414 + 20 * j, i) = "" 'This option was removed
                Next
            Next

            For j = 1 To 3
                For i = 6 To DsgnLast 'UpdateDesignList 
                    ' Rows 302, 313 and 324 are reset; row 291 keeps its value.
                    AllData(291 + 11 * j, i) = "FALSE" 'Set all older values to false to correct AllData incosistency
                Next
            Next

            For i = 6 To DsgnLast
                ' Any value other than Pipe Sparger, including empty, becomes Ringsparger.
                If AllData(479, i) <> "Pipe Sparger" Then AllData(479, i) = "Ringsparger"
            Next

            For j = 1 To 3
                For i = 6 To DsgnLast
                    ' Rows 493, 508 and 523 are reset; row 478 keeps its value.
                    AllData(478 + 15 * j, i) = "FALSE" 'Set all older values to false to correct AllData incosistency
                Next
            Next

            For i = 6 To DsgnLast '
                AllData(33, i) = "FALSE"
                AllData(85, i) = "FALSE"
                AllData(32, i) = "FALSE" 'This is the agua that is carried over from previosus dessign with cause issue
                AllData(46, i) = "FALSE" 'This is the agua that is carried over from previosus dessign with cause issue
                AllData(44, i) = "FALSE" 'This is the agua that is carried over from previosus dessign with cause issue
                AllData(121, i) = "Specify"
                AllData(1494, i) = "FALSE"
                AllData(1544, i) = "FALSE"
                AllData(1894, i) = "FALSE" 'To ensure that applicatin trends with type when designs are switched. 
                AllData(1895, i) = "1.0" 'To ensure that applicatin trends with type when designs are switched.
                AllData(1858, i) = "Impeller Torque"
            Next

            For i = 6 To DsgnLast
                ' Any value other than the two shapes, including empty, becomes Cylindrical.
                If AllData(47, i) <> "Cylindrical" And AllData(47, i) <> "Rectangular" Then AllData(47, i) = "Cylindrical" 'To cleaned up error in first release files
            Next

            For i = 6 To DsgnLast
                'Only to DishedRadius "None" will remain
                If AllData(292, i) <> "None" Then AllData(292, i) = "Standard Flat"
                AllData(1857, i) = "FALSE" 'This is a new variable introduced to control gasketlockable
            Next

            For i = 6 To DsgnLast
                AllData(2046, i) = False
            Next

            SetCheckBoxesOnForms(DsgnActive)

            SetTextBoxBGColorToDefault()
            If Not insertfile Then
                ActiveFileName = FileName
            End If

            StatusBarFileName()

            If DsgnLast < 135 Then
                'Empty designs identical to the default design 0 are deleted, including all formatting data and captions
                For i0 = 0 To 2200
                    For j0 = DsgnLast + 1 To 135
                        AllData(i0, j0) = ""
                    Next
                Next
            End If

            DisableUndoRedo()
            oldinputtekst = ""
            newinputtekst = ""

            SetAllCaptionsToCorrectUnits(MetricUnits)

            AppMain.TabControlProcess.Visible = True

            FillAllDataConversion()
            FillAllDataType()

            FillAllDataDefaultDesign(0) 'Fills AllData type etc for designs not read from file in case no more then 19 designs are opened (sonst 00 array empty)

            'Run calculations for all read designs
            DsgnLast = Math.Min(DsgnLast, 135)
            For i = 6 To DsgnLast
                ' This is a substring test, so any version text containing 2024 matches. Defaults
                ' are filled only where the value read is zero or below.
                If FileVersionRead.Contains("2024") Then
                    If SolidsMTRcalcPossible(i) Then AllData(1900, i) = True
                    If GasDispersion(i) And HenryC(i) > 0 Then AllData(1899, i) = True 'populate old, version 2024 files
                    If HenryC(i) <= 0 Then AllData(1124, i) = 0.032 'Variables must be set for version 2024 files
                    If CO2ReturnFraction(i) <= 0 Then AllData(1128, i) = 0.95 'Variables must be set for version 2024 files
                    For j = 0 To 7
                        AllData(1902 + j, i) = 1.0
                    Next

                End If

                ' Each design is calculated after its upgrades and before FillFormsFromAllData
                ' loads the active one.
                CalculateAll(i)

                FillAllDataDesignListReport(i)

            Next

            DsgnActive = Math.Min(DsgnActive, 134)
            DsgnActive = Math.Max(DsgnActive, 6)

            'Fill the design list data
            FillFormsFromAllData(DsgnActive)

            FillLVdesignList() 'Fill design list with relevant data in LVdesignlist

        End If

        Starting = False

        Try

            AppMain.LVdesignlist.EnsureVisible(Math.Max(0, CInt(Math.Min(DsgnActive - 6, AppMain.LVdesignlist.Items.Count - 1))))
        Catch ex As Exception

        End Try

        AppMain.TabControlRight.SelectedTab = AppMain.TabDrawing

        'What needs to be run for updating everything on the drawing
        CalculateAll(DsgnActive)
        FillAllDataDesignListReport(DsgnActive)
        DrawTankSketch(DsgnActive, 0)

        If FileNameProvided = "" Then WriteReportFile(DsgnActive) 'Run to initialize report menu command

        ' Needs at least 19 columns in the list; with fewer, this line throws.
        AppMain.LVdesignlist.Columns(17).TextAlign = HorizontalAlignment.Left
        AppMain.LVdesignlist.Columns(18).TextAlign = HorizontalAlignment.Left
        AppMain.LVdesignlist.Update()
        AppMain.LVdesignlist.Refresh()
        FileNotSaved = False 'May not triggeger in above command so triggered above also

        BackupProjectInfo()
        ClearUnusedProjectInfoFields()

        ' Columns 2 to 5 are refreshed from the active design only after all upgrades and
        ' calculations.
        AllDataCopyDesign(DsgnActive, 3)
        AllDataCopyDesign(DsgnActive, 4)
        AllDataCopyDesign(DsgnActive, 5)

        AllDataCopyDesign(DsgnActive, 2)

        AppMain.TabControlProcess.SelectedTab = AppMain.TabApplication 'Neeeded to enable respons when setiing value

        AppMain.TabFluids.ResumeLayout(True)

        'Set license condition
        If LicensedToProDoMix() Or LicensedToAgimix() Then
            ' Runs last so the licence-specific default design 0 replaces the one rebuilt during
            ' loading.
            CustomizeAllDataDefaultDesign(0)
        End If

        ' Left False whatever its value on entry, unlike KMFileClose, which restores it.
        InputValuesAreBeingSetProgrammatically = False

    End Sub 'Fill forms from file

    ''' <summary>
    ''' Covers the 8 impeller slots of every design from 6 to DsgnLast. Renames come first so
    ''' ImpAvailable judges the new names. A replacement that is itself unavailable is caught by the
    ''' second loop and becomes HFoil-Narrow.
    ''' </summary>
    Public Sub ReplaceUnavailableImpellers()
        'Replaces impellers that are no longer available
        Dim i, j As Integer
        Dim temp_str As String

        For j = 0 To 7
            For i = 6 To DsgnLast

                'Sets all impeller name parameters for all impeller pointers for top impeller
                If ImpType(j, i) = "PBT Stabilizer" Then SetImpellerStyle(j, i, "Specialty (N-Z)") 'New style category like in Maxblend
                If ImpType(j, i) = "Curved Blade" Then SetImpellerStyle(j, i, "Specialty (A-M)") 'New style category like in Maxblend
                If ImpType(j, i).Contains("Magnet") Then SetImpellerStyle(j, i, "Magnetic") 'New style category like in Maxblend
                If ImpType(j, i) = "Magnetic" Then SetImpellerType(j, i, "Magnetic Axial")

                If ImpType(j, i) = "eXtra Efficiency" Then SetImpellerType(j, i, "Extra Efficiency") 'changed type name

                If ImpellerStyleAD(j, i) = "Specialty" Then
                    ' The type name must not be empty, because Substring(0, 1) throws on it. The
                    ' first letter decides the group: Gas Inducer goes to A-M, and a digit or
                    ' symbol as in 3-Blade goes to N-Z.
                    temp_str = ImpellerTypeAD(j, i).Substring(0, 1).ToUpper
                    If "ABCDEFGHIJKLM".Contains(temp_str) Then
                        SetImpellerStyle(j, i, "Specialty (A-M)")
                    Else
                        SetImpellerStyle(j, i, "Specialty (N-Z)")
                    End If
                End If

                'Correct for impellers with specified Po values
                temp_str = ImpType(j, i)
                ' The Po value is the text after the prefix. RotorStator-Po1.5 gives a
                ' user-specified Po of 1.5 and type RS-Slotted.
                If temp_str.Contains("RotorStator-Po") Then
                    SetImpellerTurbulentPoValue(j, i, ConvertDbl(temp_str.Replace("RotorStator-Po", "")))
                    SetImpellerTurbulentPoUserSpecified(j, i, True)
                    SetImpellerType(j, i, "RS-Slotted")
                    SetImpellerStyle(j, i, "Rotor-Stator")
                End If
                'Correct for impellers with specified Po values
                If temp_str.Contains("Colloid Mill-Po") Then
                    SetImpellerTurbulentPoValue(j, i, ConvertDbl(temp_str.Replace("Colloid Mill-Po", "")))
                    SetImpellerTurbulentPoUserSpecified(j, i, True)
                    SetImpellerType(j, i, "Colloid Mill")
                    SetImpellerStyle(j, i, "Rotor-Stator")
                End If

                If Not ImpAvailable(j, i) Then
                    ' Each case runs once per call, so entries that map to each other, such as
                    ' LvBlend and LowVisc-Blend, do not loop.
                    Select Case ImpType(j, i)
                        Case "Vertical Blade"
                            SetImpellerType(j, i, "Straight Blade")
                            SetImpellerStyle(j, i, "General")
                        Case "Full Disk"
                            SetImpellerType(j, i, "RfBlend")
                            SetImpellerStyle(j, i, "Sumitomo")
                        Case "Conical Disk"
                            SetImpellerType(j, i, "Phasejet")
                            SetImpellerStyle(j, i, "Ekato")
                        Case "Vertical Curve"
                            SetImpellerType(j, i, "EPOX-R")
                            SetImpellerStyle(j, i, "Ekato")
                        Case "Maxflo Y", "MaxFlo Y", "HFoil-Max", "HFoil-Max-T", "Maxflo", "MaxFlo"
                            SetImpellerType(j, i, "Maxflo W")
                            SetImpellerStyle(j, i, "Chemineer")


                        Case "WSE-3"
                            SetImpellerType(j, i, "Maxflo W")
                            SetImpellerStyle(j, i, "Chemineer")
                        Case "HFoil-WingTip"
                            SetImpellerType(j, i, "A6000")
                            SetImpellerStyle(j, i, "Lightnin")
                        Case "LowVisc-Blend"
                            SetImpellerType(j, i, "LvBlend")
                            SetImpellerStyle(j, i, "Sumitomo")
                        Case "MaxVisc-Blend"
                            SetImpellerType(j, i, "MaxBlend")
                            SetImpellerStyle(j, i, "Sumitomo")
                        Case "Extra Efficiency"
                            SetImpellerType(j, i, "High Efficiency")
                            SetImpellerStyle(j, i, "General")
                        Case "Chemshear", "ChemShear"
                            SetImpellerType(j, i, "High Shear")
                            SetImpellerStyle(j, i, "Dispersers")
                        Case "BT-6"
                            SetImpellerType(j, i, "Bakker")
                            SetImpellerStyle(j, i, "Disk Turbine")
                        Case "CD-6", "R130"
                            SetImpellerType(j, i, "Smith") 'Disk-style
                            SetImpellerStyle(j, i, "Disk Turbine")
                        Case "R135", "RfBlend", "Phasejet"
                            SetImpellerType(j, i, "Middleton")  'Disk-style
                            SetImpellerStyle(j, i, "Disk Turbine")
                        Case "Rushton 45⁰", "Rushton 60⁰"
                            SetImpellerType(j, i, "Rushton")
                            SetImpellerStyle(j, i, "Disk Turbine")
                        Case "Maxflo T", "Maxflo W"
                            SetImpellerType(j, i, "HFoil-Wide")
                            SetImpellerStyle(j, i, "General")
                        Case "HE-3"
                            SetImpellerType(j, i, "High Efficiency")
                            SetImpellerStyle(j, i, "General")
                        Case "XE-3"
                            SetImpellerType(j, i, "Extra Efficiency")
                            SetImpellerStyle(j, i, "General")
                        Case "JT-2"
                            SetImpellerType(j, i, "Counterflow JT")
                            SetImpellerStyle(j, i, "Counterflow")
                        Case "Combijet"
                            SetImpellerType(j, i, "Combi Blade")
                            SetImpellerStyle(j, i, "Specialty")
                        Case "EPOX-R"
                            SetImpellerType(j, i, "Vertical Curve")
                            SetImpellerStyle(j, i, "Disk Turbine")
                        Case "Gasjet"
                            SetImpellerType(j, i, "Gas Inducer")
                            SetImpellerStyle(j, i, "Specialty")
                        Case "InterMig"
                            SetImpellerType(j, i, "Counterflow MK2")
                            SetImpellerStyle(j, i, "Counterflow")
                        Case "Mig"
                            SetImpellerType(j, i, "Counterflow MK1")
                            SetImpellerStyle(j, i, "Counterflow")
                        Case "A310"
                            SetImpellerType(j, i, "HFoil-Narrow")
                            SetImpellerStyle(j, i, "General")
                        Case "A315/A345"
                            SetImpellerType(j, i, "HFoil-Wide")
                            SetImpellerStyle(j, i, "General")
                        Case "A320/A340"
                            SetImpellerType(j, i, "HFoil-Wide")
                            SetImpellerStyle(j, i, "General")
                        Case "A510E12"
                            SetImpellerType(j, i, "HFoil-Narrow")
                            SetImpellerStyle(j, i, "General")
                        Case "A510E22"
                            SetImpellerType(j, i, "HFoil-Narrow")
                            SetImpellerStyle(j, i, "General")
                        Case "A510E32"
                            SetImpellerType(j, i, "HFoil-Narrow")
                            SetImpellerStyle(j, i, "General")
                        Case "A6000"
                            SetImpellerType(j, i, "HFoil-Narrow")
                            SetImpellerStyle(j, i, "General")
                        Case "A6100"
                            SetImpellerType(j, i, "HFoil-Narrow")
                            SetImpellerStyle(j, i, "General")
                        Case "R500 Disperser", "R500"
                            SetImpellerType(j, i, "Cowles")
                            SetImpellerStyle(j, i, "Dispersers")
                        Case "R510 Bar Turbine", "R510"
                            SetImpellerType(j, i, "Bar Turbine")
                            SetImpellerStyle(j, i, "Dispersers")
                        Case "LvBlend"
                            SetImpellerType(j, i, "LowVisc-Blend")
                            SetImpellerStyle(j, i, "Specialty")
                        Case "MaxBlend"
                            SetImpellerType(j, i, "MaxVisc-Blend")
                            SetImpellerStyle(j, i, "Specialty")
                        Case Else 'Applies to "None and all other cases
                            'For some legacy versions somehow the impeller type is not set when the vessel type is changed. This prevents this treatment
                            SetImpellerType(j, i, "HFoil-Narrow") 'Works best for ImpPumpRestype correct calculations. 
                            SetImpellerStyle(j, i, "General")
                    End Select
                End If
            Next
        Next

        'Check if all designs that are accepted have an available impeller style and type, if not uses HFOILN.
        For j = 0 To 7
            For i = 6 To DsgnLast
                If Not ImpAvailable(j, i) Then
                    SetImpellerType(j, i, "HFoil-Narrow")
                    SetImpellerStyle(j, i, "General")
                End If
                'For users without a PRO licence the styles for PRO inpellers are removed and replaced with HFOIL-N
                If Not LicensedToProDoMix() AndAlso ImpellerStyleAD(j, i) = "PRO-DO-MIX" Then
                    SetImpellerStyle(j, i, "General")
                    SetImpellerType(j, i, "HFoil-Narrow")
                End If
            Next
        Next

    End Sub
End Module
