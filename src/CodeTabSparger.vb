Module CodeTabSparger

    ''' <summary>
    ''' Only sparger set 1 is ever shown. Sets 2 to 4 end up unchecked and hidden in both modes, so
    ''' in manual mode set 1 is the single active set. In auto mode its fields are shown but
    ''' disabled, and every set checkbox is hidden.
    ''' </summary>
    Public Sub VisibilitySpargerForm()

        Dim bHideGasFractionFlows As Boolean = False

        If Not AppMain.RB101spargerauto.Checked Then
            AppMain.Ck251spargerset1.Checked = True
            AllData(478, DsgnActive) = True
        End If

        Dim bEnable As Boolean

        bEnable = AppMain.Ck251spargerset1.Checked

        ' In auto mode set 1 is shown whatever its checkbox says. Together with the manual-mode
        ' block above, set 1 fields are visible in every mode.
        If AppMain.RB101spargerauto.Checked Then
            bEnable = True
        End If

        AppMain.CB31sparger1.Visible = bEnable
        ' Sets 2 to 4 are unchecked below, so set 1 is the only set. Its gas flow fraction is
        ' hidden and fixed at "1" in both the text box and AllData(480).
        AppMain.LabelSpargerFractionFlow.Visible = False
        AppMain.TB239fractiongasflow1.Visible = False
        AppMain.TB239fractiongasflow1.Text = "1"
        AllData(480, DsgnActive) = "1"
        AppMain.TB231spargerd1.Visible = bEnable
        AppMain.TB234nrholes1.Visible = bEnable
        AppMain.TB236holediameter1.Visible = bEnable
        AppMain.CB32spargerdirection1.Visible = bEnable
        AppMain.TB237nrspargers1.Visible = bEnable
        AppMain.TB237spgoffbottom1.Visible = bEnable
        AppMain.TB238spgoffbottom1.Visible = bEnable
        AppMain.LbSpargerDP1.Visible = bEnable
        ' This field stays hidden in both modes, even though the enable and disable calls below
        ' still touch it.
        AppMain.TB45spargerodf1.Visible = False

        ' Sets 2 to 4 are unchecked and hidden whatever the mode. Their checkboxes are hidden too,
        ' so they cannot be switched on from this form.
        bEnable = False
        AppMain.Ck251spargerset2.Checked = False
        AppMain.Ck251spargerset2.Visible = False
        If AppMain.RB101spargerauto.Checked Then bEnable = False
        AppMain.CB31sparger2.Visible = bEnable
        AppMain.TB239fractiongasflow2.Visible = bEnable
        AppMain.TB231spargerd2.Visible = bEnable
        AppMain.TB234nrholes2.Visible = bEnable
        AppMain.TB236holediameter2.Visible = bEnable
        AppMain.CB32spargerdirection2.Visible = bEnable
        AppMain.TB237nrspargers2.Visible = bEnable
        AppMain.TB237spgoffbottom2.Visible = bEnable
        AppMain.TB238spgoffbottom2.Visible = bEnable
        AppMain.LbSpargerDP2.Visible = bEnable
        AppMain.TB45spargerodf2.Visible = bEnable

        bEnable = False
        AppMain.Ck251spargerset3.Checked = False
        AppMain.Ck251spargerset3.Visible = False
        If AppMain.RB101spargerauto.Checked Then bEnable = False
        AppMain.CB31sparger3.Visible = bEnable
        AppMain.TB239fractiongasflow3.Visible = bEnable
        AppMain.TB231spargerd3.Visible = bEnable
        AppMain.TB234nrholes3.Visible = bEnable
        AppMain.TB236holediameter3.Visible = bEnable
        AppMain.CB32spargerdirection3.Visible = bEnable
        AppMain.TB237nrspargers3.Visible = bEnable
        AppMain.TB237spgoffbottom3.Visible = bEnable
        AppMain.TB238spgoffbottom3.Visible = bEnable
        AppMain.LbSpargerDP3.Visible = bEnable
        AppMain.TB45spargerodf3.Visible = bEnable

        bEnable = False
        AppMain.Ck251spargerset4.Checked = False
        AppMain.Ck251spargerset4.Visible = False
        If AppMain.RB101spargerauto.Checked Then bEnable = False
        AppMain.CB31sparger4.Visible = bEnable
        AppMain.TB239fractiongasflow4.Visible = bEnable
        AppMain.TB231spargerd4.Visible = bEnable
        AppMain.TB234nrholes4.Visible = bEnable
        AppMain.TB236holediameter4.Visible = bEnable
        AppMain.CB32spargerdirection4.Visible = bEnable
        AppMain.TB237nrspargers4.Visible = bEnable
        AppMain.TB237spgoffbottom4.Visible = bEnable
        AppMain.TB238spgoffbottom4.Visible = bEnable
        AppMain.LbSpargerDP4.Visible = bEnable
        AppMain.TB45spargerodf4.Visible = bEnable

        If AppMain.RB101spargerauto.Checked Then
            bEnable = False
            AppMain.Ck251spargerset1.Visible = bEnable
            AppMain.Ck251spargerset2.Visible = bEnable
            AppMain.Ck251spargerset3.Visible = bEnable
            AppMain.Ck251spargerset4.Visible = bEnable

            ' Auto mode shows the set 1 values for reading only. The two False arguments are
            ' passed through to ObjectDisable, which defines their meaning.
            ObjectDisable(AppMain.CB31sparger1, False, False)
            ObjectDisable(AppMain.TB239fractiongasflow1, False, False)
            ObjectDisable(AppMain.TB231spargerd1, False, False)
            ObjectDisable(AppMain.TB234nrholes1, False, False)
            ObjectDisable(AppMain.TB236holediameter1, False, False)
            ObjectDisable(AppMain.CB32spargerdirection1, False, False)
            ObjectDisable(AppMain.TB237nrspargers1, False, False)
            ObjectDisable(AppMain.TB237spgoffbottom1, False, False)
            ObjectDisable(AppMain.TB238spgoffbottom1, False, False)
            ObjectDisable(AppMain.TB45spargerodf1, False, False)
        Else
            AppMain.Ck251spargerset1.Checked = True
            AllData(478, DsgnActive) = "TRUE"

            ' TB239fractiongasflow1 is not enabled here. It stays hidden at the fixed value "1".
            ObjectEnable(AppMain.CB31sparger1, False, False)
            ObjectEnable(AppMain.TB231spargerd1, False, False)
            ObjectEnable(AppMain.TB234nrholes1, False, False)
            ObjectEnable(AppMain.TB236holediameter1, False, False)
            ObjectEnable(AppMain.CB32spargerdirection1, False, False)
            ObjectEnable(AppMain.TB237nrspargers1, False, False)
            ObjectEnable(AppMain.TB237spgoffbottom1, False, False)
            ObjectEnable(AppMain.TB238spgoffbottom1, False, False)
            ObjectEnable(AppMain.TB45spargerodf1, False, False)
        End If

        '================BUTTONS SWAP SPARGERS============================

        If bHideGasFractionFlows And GasDispersion(DsgnActive) And Not SpargerDesignAuto(DsgnActive) Then
            ' Each swap button sits between two neighbouring sets (index 0 to 3 for sets 1 to 4).
            ' It shows when at least one of the pair is active. BringToFront keeps it above the
            ' table cells it overlaps.
            If SpargerSet(0, DsgnActive) Or SpargerSet(1, DsgnActive) Then
                AppMain.BtnSwapSparger12.Visible = True
                AppMain.BtnSwapSparger12.BringToFront()
            Else
                AppMain.BtnSwapSparger12.Visible = False
            End If
            If SpargerSet(1, DsgnActive) Or SpargerSet(2, DsgnActive) Then
                AppMain.BtnSwapSparger23.Visible = True
                AppMain.BtnSwapSparger23.BringToFront()
            Else
                AppMain.BtnSwapSparger23.Visible = False
            End If
            If SpargerSet(2, DsgnActive) Or SpargerSet(3, DsgnActive) Then
                AppMain.BtnSwapSparger34.Visible = True
                AppMain.BtnSwapSparger34.BringToFront()
            Else
                AppMain.BtnSwapSparger34.Visible = False
            End If
        Else
            AppMain.BtnSwapSparger12.Visible = False
            AppMain.BtnSwapSparger23.Visible = False
            AppMain.BtnSwapSparger34.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' fScale sizes the design table and the controls. The geometry columns are instead taken from
    ''' the table's current width, so that width must already suit the display. This method makes
    ''' every field of all four sets visible and enabled. Calling VisibilitySpargerForm afterwards
    ''' reapplies the auto/manual state; the reverse order leaves all four sets shown.
    ''' </summary>
    Public Sub SetSpargerTlpColumnWidth(fScale As Double)


        '=============================================================DESIGN
        AppMain.TlpSpargerDesign.Size = New Size(CInt(450 * fScale), CInt(33 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        ' The design columns are fixed widths, not percentages, so they do not stretch with the
        ' panel. At fScale 1.5 they are 210, 210 and 150, which is 570 of the 675 px width.
        AppMain.TlpSpargerDesign.ColumnStyles(0).SizeType = Global.System.Windows.Forms.SizeType.Absolute
        AppMain.TlpSpargerDesign.ColumnStyles(0).Width = CInt(140 * fScale)
        AppMain.TlpSpargerDesign.ColumnStyles(1).SizeType = Global.System.Windows.Forms.SizeType.Absolute
        AppMain.TlpSpargerDesign.ColumnStyles(1).Width = CInt(140 * fScale)
        AppMain.TlpSpargerDesign.ColumnStyles(2).SizeType = Global.System.Windows.Forms.SizeType.Absolute
        AppMain.TlpSpargerDesign.ColumnStyles(2).Width = CInt(100 * fScale)

        '========================================================================
        '=======================================================================GEOMETRY COLUMNWIDTH DESIGN SPARGER

        Dim w As Integer = CInt(0.3 * AppMain.TlpSpargerGeometry.Width)
        ' The shares add up to 0.3 + 4 x 0.175 = 1.0, so the five columns fill the table width. At
        ' a width of 800: first column 240, others 140 each, total 800. Rounding can leave the
        ' total a pixel or two off.
        Dim text As Integer = CInt(0.175 * AppMain.TlpSpargerGeometry.Width)
        ' The pressure-drop column gets the same width as the text columns.
        Dim dpcolumn As Integer = text

        AppMain.TlpSpargerGeometry.ColumnStyles(0).SizeType = Global.System.Windows.Forms.SizeType.Absolute
        AppMain.TlpSpargerGeometry.ColumnStyles(0).Width = CInt(w)
        AppMain.TlpSpargerGeometry.ColumnStyles(1).SizeType = Global.System.Windows.Forms.SizeType.Absolute
        AppMain.TlpSpargerGeometry.ColumnStyles(1).Width = CInt(text)
        AppMain.TlpSpargerGeometry.ColumnStyles(2).SizeType = Global.System.Windows.Forms.SizeType.Absolute
        AppMain.TlpSpargerGeometry.ColumnStyles(2).Width = CInt(text)
        AppMain.TlpSpargerGeometry.ColumnStyles(3).SizeType = Global.System.Windows.Forms.SizeType.Absolute
        AppMain.TlpSpargerGeometry.ColumnStyles(3).Width = CInt(text)
        AppMain.TlpSpargerGeometry.ColumnStyles(4).SizeType = Global.System.Windows.Forms.SizeType.Absolute
        AppMain.TlpSpargerGeometry.ColumnStyles(4).Width = CInt(dpcolumn)

        ' AutoSize is cleared before Size is set. A label left on AutoSize sizes itself to its
        ' text and would ignore the fixed size below.
        AppMain.LbSpargerDP1.AutoSize = False
        AppMain.LbSpargerDP2.AutoSize = False
        AppMain.LbSpargerDP3.AutoSize = False
        AppMain.LbSpargerDP4.AutoSize = False

        ' The pressure-drop labels are 26 high against 28 for the inputs. At fScale 1.25 that is
        ' 150 x 33 against 150 x 35 (32.5 rounds to the even 32? no, CInt(32.5) is 32, CInt(35) is
        ' 35).
        AppMain.LbSpargerDP1.Size = New Size(CInt(120 * fScale), CInt(26 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.LbSpargerDP2.Size = New Size(CInt(120 * fScale), CInt(26 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.LbSpargerDP3.Size = New Size(CInt(120 * fScale), CInt(26 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.LbSpargerDP4.Size = New Size(CInt(120 * fScale), CInt(26 * fScale)) 'autosize only not too big objects so it stays small... only property removed here


        ' The inputs also lose AutoSize; otherwise a text box keeps its font-based height and the
        ' 28 x fScale height below would not apply.
        AppMain.CB31sparger1.AutoSize = False
        AppMain.CB31sparger2.AutoSize = False
        AppMain.CB31sparger3.AutoSize = False
        AppMain.CB31sparger4.AutoSize = False
        AppMain.CB32spargerdirection1.AutoSize = False
        AppMain.CB32spargerdirection2.AutoSize = False
        AppMain.CB32spargerdirection3.AutoSize = False
        AppMain.CB32spargerdirection4.AutoSize = False
        AppMain.TB231spargerd1.AutoSize = False
        AppMain.TB231spargerd2.AutoSize = False
        AppMain.TB231spargerd3.AutoSize = False
        AppMain.TB231spargerd4.AutoSize = False
        AppMain.TB234nrholes1.AutoSize = False
        AppMain.TB234nrholes2.AutoSize = False
        AppMain.TB234nrholes3.AutoSize = False
        AppMain.TB234nrholes4.AutoSize = False
        AppMain.TB236holediameter1.AutoSize = False
        AppMain.TB236holediameter2.AutoSize = False
        AppMain.TB236holediameter3.AutoSize = False
        AppMain.TB236holediameter4.AutoSize = False
        AppMain.TB237nrspargers1.AutoSize = False
        AppMain.TB237nrspargers2.AutoSize = False
        AppMain.TB237nrspargers3.AutoSize = False
        AppMain.TB237nrspargers4.AutoSize = False
        AppMain.TB237spgoffbottom1.AutoSize = False
        AppMain.TB237spgoffbottom2.AutoSize = False
        AppMain.TB237spgoffbottom3.AutoSize = False
        AppMain.TB237spgoffbottom4.AutoSize = False
        AppMain.TB238spgoffbottom1.AutoSize = False
        AppMain.TB238spgoffbottom2.AutoSize = False
        AppMain.TB238spgoffbottom3.AutoSize = False
        AppMain.TB238spgoffbottom4.AutoSize = False
        AppMain.TB239fractiongasflow1.AutoSize = False
        AppMain.TB239fractiongasflow2.AutoSize = False
        AppMain.TB239fractiongasflow3.AutoSize = False
        AppMain.TB239fractiongasflow4.AutoSize = False
        AppMain.TB45spargerodf1.AutoSize = False
        AppMain.TB45spargerodf2.AutoSize = False
        AppMain.TB45spargerodf3.AutoSize = False
        AppMain.TB45spargerodf4.AutoSize = False

        ' The inputs are 120 x fScale wide whatever the column width. At fScale 1 and a table
        ' width of 600 the text columns are 105 wide, narrower than the 120 px controls.
        AppMain.CB31sparger1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.CB31sparger2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.CB31sparger3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.CB31sparger4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.CB32spargerdirection1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.CB32spargerdirection2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.CB32spargerdirection3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.CB32spargerdirection4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB231spargerd1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB231spargerd2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB231spargerd3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB231spargerd4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB234nrholes1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB234nrholes2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB234nrholes3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB234nrholes4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB236holediameter1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB236holediameter2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB236holediameter3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB236holediameter4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB237nrspargers1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB237nrspargers2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB237nrspargers3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB237nrspargers4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB237spgoffbottom1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB237spgoffbottom2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB237spgoffbottom3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB237spgoffbottom4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB238spgoffbottom1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB238spgoffbottom2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB238spgoffbottom3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB238spgoffbottom4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB239fractiongasflow1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB239fractiongasflow2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB239fractiongasflow3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB239fractiongasflow4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB45spargerodf1.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB45spargerodf2.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB45spargerodf3.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here
        AppMain.TB45spargerodf4.Size = New Size(CInt(120 * fScale), CInt(28 * fScale)) 'autosize only not too big objects so it stays small... only property removed here

        ' This shows all four sets, overriding the hiding done by VisibilitySpargerForm until that
        ' method runs again.
        AppMain.CB31sparger1.Visible = True
        AppMain.CB31sparger2.Visible = True
        AppMain.CB31sparger3.Visible = True
        AppMain.CB31sparger4.Visible = True
        AppMain.CB32spargerdirection1.Visible = True
        AppMain.CB32spargerdirection2.Visible = True
        AppMain.CB32spargerdirection3.Visible = True
        AppMain.CB32spargerdirection4.Visible = True
        AppMain.TB231spargerd1.Visible = True
        AppMain.TB231spargerd2.Visible = True
        AppMain.TB231spargerd3.Visible = True
        AppMain.TB231spargerd4.Visible = True
        AppMain.TB234nrholes1.Visible = True
        AppMain.TB234nrholes2.Visible = True
        AppMain.TB234nrholes3.Visible = True
        AppMain.TB234nrholes4.Visible = True
        AppMain.TB236holediameter1.Visible = True
        AppMain.TB236holediameter2.Visible = True
        AppMain.TB236holediameter3.Visible = True
        AppMain.TB236holediameter4.Visible = True
        AppMain.TB237nrspargers1.Visible = True
        AppMain.TB237nrspargers2.Visible = True
        AppMain.TB237nrspargers3.Visible = True
        AppMain.TB237nrspargers4.Visible = True
        AppMain.TB237spgoffbottom1.Visible = True
        AppMain.TB237spgoffbottom2.Visible = True
        AppMain.TB237spgoffbottom3.Visible = True
        AppMain.TB237spgoffbottom4.Visible = True
        AppMain.TB238spgoffbottom1.Visible = True
        AppMain.TB238spgoffbottom2.Visible = True
        AppMain.TB238spgoffbottom3.Visible = True
        AppMain.TB238spgoffbottom4.Visible = True
        AppMain.TB239fractiongasflow1.Visible = True
        AppMain.TB239fractiongasflow2.Visible = True
        AppMain.TB239fractiongasflow3.Visible = True
        AppMain.TB239fractiongasflow4.Visible = True
        AppMain.TB45spargerodf1.Visible = True
        AppMain.TB45spargerodf2.Visible = True
        AppMain.TB45spargerodf3.Visible = True
        AppMain.TB45spargerodf4.Visible = True
        AppMain.LbSpargerDP1.Visible = True
        AppMain.LbSpargerDP2.Visible = True
        AppMain.LbSpargerDP3.Visible = True
        AppMain.LbSpargerDP4.Visible = True

        ' The table is laid out again now that the controls have new sizes and visibility, so the
        ' cells pick up the widths set above.
        AppMain.TlpSpargerGeometry.PerformLayout()

        ' Every field is enabled here, undoing the ObjectDisable calls for auto mode until
        ' VisibilitySpargerForm runs again.
        AppMain.CB31sparger1.Enabled = True
        AppMain.CB31sparger2.Enabled = True
        AppMain.CB31sparger3.Enabled = True
        AppMain.CB31sparger4.Enabled = True
        AppMain.CB32spargerdirection1.Enabled = True
        AppMain.CB32spargerdirection2.Enabled = True
        AppMain.CB32spargerdirection3.Enabled = True
        AppMain.CB32spargerdirection4.Enabled = True
        AppMain.TB231spargerd1.Enabled = True
        AppMain.TB231spargerd2.Enabled = True
        AppMain.TB231spargerd3.Enabled = True
        AppMain.TB231spargerd4.Enabled = True
        AppMain.TB234nrholes1.Enabled = True
        AppMain.TB234nrholes2.Enabled = True
        AppMain.TB234nrholes3.Enabled = True
        AppMain.TB234nrholes4.Enabled = True
        AppMain.TB236holediameter1.Enabled = True
        AppMain.TB236holediameter2.Enabled = True
        AppMain.TB236holediameter3.Enabled = True
        AppMain.TB236holediameter4.Enabled = True
        AppMain.TB237nrspargers1.Enabled = True
        AppMain.TB237nrspargers2.Enabled = True
        AppMain.TB237nrspargers3.Enabled = True
        AppMain.TB237nrspargers4.Enabled = True
        AppMain.TB237spgoffbottom1.Enabled = True
        AppMain.TB237spgoffbottom2.Enabled = True
        AppMain.TB237spgoffbottom3.Enabled = True
        AppMain.TB237spgoffbottom4.Enabled = True
        AppMain.TB238spgoffbottom1.Enabled = True
        AppMain.TB238spgoffbottom2.Enabled = True
        AppMain.TB238spgoffbottom3.Enabled = True
        AppMain.TB238spgoffbottom4.Enabled = True
        AppMain.TB239fractiongasflow1.Enabled = True
        AppMain.TB239fractiongasflow2.Enabled = True
        AppMain.TB239fractiongasflow3.Enabled = True
        AppMain.TB239fractiongasflow4.Enabled = True
        AppMain.TB45spargerodf1.Enabled = True
        AppMain.TB45spargerodf2.Enabled = True
        AppMain.TB45spargerodf3.Enabled = True
        AppMain.TB45spargerodf4.Enabled = True
        AppMain.LbSpargerDP1.Enabled = True
        AppMain.LbSpargerDP2.Enabled = True
        AppMain.LbSpargerDP3.Enabled = True
        AppMain.LbSpargerDP4.Enabled = True

        AppMain.TlpSpargerGeometry.PerformLayout()

    End Sub

End Module
