' Writes one design's data to a comma-separated file with the columns Category, Subcategory,
' Index, Variable, Unit and Value, and provides a menu action that picks the path with a save
' dialog. SaveCSVfile temporarily changes shared state: four AllDataConversion factors when units
' are not metric, and the latitude and longitude strings of the design column. Its Finally block
' puts both back even if writing throws. Rows come from file properties, from the file info held
' in column 6 of AllData, and then from named ADcap rows grouped by the 70 ReportOrder entries.
' KMFileSaveCSVfileAs deletes any existing file before calling SaveCSVfile and shows failures in a
' message box.
Imports System.IO

Module FileSaveCSVfile

    Public Sub SaveCSVfile(FileWritename As String, DI As Integer)
        Dim CIvariable As Integer
        Dim FunctionName As String
        Dim Tekst As String
        ' The writer is opened before the Try, so if opening fails no shared state has been
        ' changed yet.
        Dim SrW As New StreamWriter(FileWritename)
        ' Keeps the original latitude and longitude strings, because the degree signs are replaced
        ' further down and the Finally block writes these copies back.
        Dim LatLong0() As String = {AllData(2024, DI), AllData(2028, DI)}
        Try

        ' The Finally block sets these four factors to 1.34102208959503 whether or not units are
        ' metric.
        If Not MetricUnits Then
            AllDataConversion(400, 0) = 1
            AllDataConversion(420, 0) = 1
            AllDataConversion(440, 0) = 1
            AllDataConversion(460, 0) = 1
        End If

        FillLVdata()
        FillAllDataDesignListReport(-1)

        Tekst = "Category,Subcategory,Index,Variable,Unit,Value"
        SrW.WriteLine(Tekst)

        Tekst = "File,Properties,0,Date,," & DateString
        SrW.WriteLine(Tekst)
        Tekst = "File,Properties,1,Time,," & DateAndTime.TimeString
        SrW.WriteLine(Tekst)
        Tekst = "File,Properties,2,CSV Filename,," & FileWritename
        SrW.WriteLine(Tekst)
        Tekst = "File,Properties,3,FenviNo Filename,," & ActiveFileName
        SrW.WriteLine(Tekst)
        Tekst = "File,Properties,4,FenviNo Version,,2026C"
        SrW.WriteLine(Tekst)

        Dim CH As String
        ' file info
        For CIvariable = 10 To 15
            Tekst = "File,File Info,"
            Tekst = Tekst & CIvariable & ","
            Tekst = Tekst & AllData(CIvariable, 6).Replace(",", " ") & ",," & AllData((CIvariable + 6), 6).Replace(",", " ")
            SrW.WriteLine(Tekst)
        Next CIvariable
        CH = AllData(22, 6)
        CH = CH.Replace(",", " ")
        ' Turns the [NL] markers into spaces so that the notes stay on a single CSV line.
        CH = CH.Replace("[NL]", "  ")
        Tekst = "File,File Info,"
        Tekst = Tekst & 22 & ","
        Tekst = Tekst & "Project Notes,," & CH
        SrW.WriteLine(Tekst)
        ' Design Number
        Tekst = "Design Info,,9,Design Number,," & DsgnActive - 6 + 1
        SrW.WriteLine(Tekst)

        SetReportOrder()

        ' replace °'s by spaces in lat/long
        AllData(2024, DI) = AllData(2024, DI).Replace("°", " ")
        AllData(2028, DI) = AllData(2028, DI).Replace("°", " ")

        ' A row is written only when its name is not blank and its group matches the current
        ' ReportOrder entry, so the rows come out grouped in report order. The Index column holds
        ' the AllData row number.
        For CovariableSub As Integer = 0 To 69
            FunctionName = ReportOrder(CovariableSub)
            For CIvariable = 23 To 2148
                If Trim(ADcap(CIvariable, 0)) <> "" And Trim(ADcap(CIvariable, 5)) = Trim(FunctionName) Then ' not empty

                    Tekst = ""
                    CH = ADcap(CIvariable, 3)
                    CH = CH.Replace(",", " ")
                    Tekst = Tekst & CH & ","
                    CH = ADcap(CIvariable, 4)
                    CH = CH.Replace(",", " ")
                    Tekst = Tekst & CH & ","

                    Tekst = Tekst & CIvariable & ","
                    CH = ADcap(CIvariable, 0)
                    CH = CH.Replace(",", " ")
                    Tekst = Tekst & CH & ","

                    ' Metric units come from column 1 and other units from column 2. HTML markup
                    ' is then reduced to plain text.
                    If MetricUnits Then
                        CH = ADcap(CIvariable, 1)
                    Else
                        CH = ADcap(CIvariable, 2)
                    End If
                    CH = CH.Replace("<sup>2</sup>", "2")
                    CH = CH.Replace("<sup>3</sup>", "3")
                    CH = CH.Replace("<sup>4</sup>", "4")
                    ' Stripping "(&deg;" first leaves "(C)" rather than "( C)".
                    CH = CH.Replace("(&deg;", "(")
                    CH = CH.Replace("&deg;", " ")
                    CH = CH.Replace(",", " ")
                    CH = CH.Replace("μm", "micron")
                    CH = CH.Replace("&mu;m", "micron")
                    Tekst = Tekst & CH & ","

                    CH = ReportTekst(CIvariable, DI)
                    ' A value with a percent sign is stripped of the sign and reformatted with six
                    ' integer digits, so a parsed 123 becomes 123000E-03.
                    If CH.Contains("%") Then
                        CH = CH.Replace("%", "")
                        CH = Format(ConvertDbl(CH), "000000E+00")
                    End If
                    Select Case CIvariable
                        ' These rows keep decimal commas as points, while every other row turns
                        ' commas into spaces.
                        Case 1061, 1307, 1308, 1326, 1337 ' these convert to a number, so change , to .
                            CH = CH.Replace(",", ".")
                        Case 1327, 1331, 1334, 1344
                            CH = CH.Replace("&nbsp;", "")
                        Case 78
                            ' For a non-Newtonian model, the unit text already in the row is
                            ' rewritten to the power-law form.
                            If ViscosityModel(0, DI) <> "Newtonian" Then
                                Tekst = Tekst.Replace("(mPa.s)", "(mPa.s^n)")
                                Tekst = Tekst.Replace("(cP)", "(cP.s^(n-1))")
                            End If
                            CH = CH.Replace(",", " ")
                        Case Else
                            CH = CH.Replace(",", " ")
                    End Select

                    Tekst = Tekst & CH
                    SrW.WriteLine(Tekst)
                End If
            Next
        Next

        Finally
        SrW.Close()
        SrW.Dispose()
        AllData(2024, DI) = LatLong0(0)
        AllData(2028, DI) = LatLong0(1)

        AllDataConversion(400, 0) = 1.34102208959503
        AllDataConversion(420, 0) = 1.34102208959503
        AllDataConversion(440, 0) = 1.34102208959503
        AllDataConversion(460, 0) = 1.34102208959503
        End Try
    End Sub

    Public Sub KMFileSaveCSVfileAs()
        ' menu: Save CSV File
        Dim FileName0 As String = ActiveFileName
        Dim FileName1 As String

        With AppMain.SaveFileDialogFenviNo
            .Title = "Save CSV File"
            .DefaultExt = "csv"
            .Filter = "CSV files|*.csv|All files|*.*"
            .InitialDirectory = PathToTheOpenFolder
            ' Replace is case-sensitive here, so a name ending in ".FENVINO" keeps its extension.
            ' The folder is dropped because InitialDirectory supplies it.
            FileName1 = Replace(ActiveFileName, ".fenvino", "")
            ' For example, "mix.fenvino" with DsgnActive 7 gives "mix_002".
            FileName1 = FileName1 & "_" & Format(DsgnActive - 6 + 1, "000")
            .FileName = Path.GetFileName(FileName1)
            ' On Cancel, nothing is written and only ActiveFileName is reassigned.
            If .ShowDialog <> DialogResult.Cancel Then
                FileName1 = .FileName
                ' If the delete or the write fails, a message is shown and only ActiveFileName is
                ' restored.
                Try
                    If File.Exists(.FileName) Then
                        File.Delete(.FileName)
                    End If
                    Call SaveCSVfile(FileName1, DsgnActive)
                Catch ex2 As Exception
                    ' Something went wrong with the save, restore ActiveFileName and exit
                    MsgBox("The CSV file could not be saved." & vbCrLf & ex2.Message, MsgBoxStyle.Exclamation, "Save CSV File")
                    ActiveFileName = FileName0
                    Exit Sub
                End Try
            End If
        End With

        ActiveFileName = FileName0 ' restore original ActiveFileName
    End Sub

End Module
