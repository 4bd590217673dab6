Imports System.Data.SqlTypes
Imports System.Drawing.Imaging
''' <summary>
''' Helpers that reset AppMain's input form for a new design: they clear text selection, restore
''' default background colours and blank fields. The module keeps no state of its own. Everything
''' acts on controls of AppMain and PanelScaleUp, and on the active design index DsgnActive.
''' </summary>
Module InterfaceClearInputs
    ''' <summary>
    ''' Clears highlighted text in the combo boxes of the selected tab only. Nothing happens during
    ''' start-up or when the launch did not succeed. A duty tab is left alone when that duty is off
    ''' for the active design.
    ''' </summary>
    Public Sub SetCbSelectionLength0ActiveTab()
        ' Or does not short-circuit, so both flags are read on every call; either one alone is
        ' enough to return.
        If AppMainCODE.Starting Or AppMainCODE.SuccessfulLaunch = False Then Exit Sub
        ' A tab must be selected. SelectedTab is read without a check and this routine has no Try
        ' of its own, so anything thrown here reaches the caller.
        Dim ActiveTabName As String = AppMain.TabControlProcess.SelectedTab.Name

        ' Each case matches a TabPage Name exactly as spelled here. A tab with no case, including
        ' one renamed in the designer, falls through and nothing is cleared.
        Select Case ActiveTabName
            ' Select Case on strings compares according to Option Compare. Under the default
            ' Binary setting, a tab named "tabproject" in lower case would match no case and
            ' nothing would be cleared.
            Case "TabProject"
                SetCbSelectionLength0ProjectInfo()
            Case "TabApplication"
                SetCbSelectionLength0DesignInfoApplication()
            Case "TabVessel"
                SetCbSelectionLength0Vessel()
            Case "TabFluids"
                SetCbSelectionLength0Liquids()
            ' The case labels are all distinct strings, so their order only changes how many
            ' comparisons run before a match, never which routine is chosen. The tab names ending
            ' in 2 map to routines without the digit, for example TabDrive2 to
            ' SetCbSelectionLength0Drive.
            Case "TabDrive2"
                SetCbSelectionLength0Drive()
            Case "TabMechanical"
                SetCbSelectionLength0Mechanical()
            Case "TabImpellers2"
                SetCbSelectionLength0Impeller()
            ' The project, application, vessel, fluids, drive, mechanical, impeller and baffle
            ' tabs have no duty test. Their routines run whenever their tab is selected, whatever
            ' duties the active design has.
            Case "TabBaffles2"
                SetCbSelectionLength0Baffles()
            Case "TabSolids"
                ' DsgnActive picks the design whose duty flags are tested. With solid suspension
                ' off, the solids and particle-size tabs are skipped.
                If SolidSuspension(DsgnActive) = False Then Exit Sub
                SetCbSelectionLength0Solids()
            ' This tab reads the same SolidSuspension entry as TabSolids, so for a given
            ' DsgnActive the two tabs are either both handled or both skipped.
            Case "TabParticleSize"
                If SolidSuspension(DsgnActive) = False Then Exit Sub
                SetCbSelectionLength0Particles()
            Case "TabGasFlow"
                ' The gas flow and sparger tabs are only handled when gas dispersion is on for the
                ' active design.
                If GasDispersion(DsgnActive) = False Then Exit Sub
                SetCbSelectionLength0Gas()
            ' This tab is gated on the same GasDispersion entry as TabGasFlow. Example: with
            ' GasDispersion(DsgnActive) False, selecting either tab returns before any combo box
            ' is touched.
            Case "TabSparger2"
                If GasDispersion(DsgnActive) = False Then Exit Sub
                SetCbSelectionLength0Sparger()
            ' This tab reads HeatTransfer at the same DsgnActive index as TabThermal below, so the
            ' two heat tabs are always handled or skipped together.
            Case "TabHeat2" 'cause heat transfer window opens in two
                If HeatTransfer(DsgnActive) = False Then Exit Sub
                SetCbSelectionLength0Heat()
            Case "TabThermal"
                ' Same heat-transfer gate as the tab above, written inline. The result is the same
                ' as Exit Sub because nothing follows the Select Case.
                If HeatTransfer(DsgnActive) = True Then SetCbSelectionLength0Thermal()
        End Select
    End Sub
    ''' <summary>
    ''' The dispatcher sends TabProject here with no duty test. The routine is Public, so it can
    ''' also be called directly, outside the tab dispatch.
    ''' </summary>
    Public Sub SetCbSelectionLength0ProjectInfo()
        ' Select(0, 0) puts the caret at the start with nothing highlighted; the chosen item and
        ' text stay. The routines below share this pattern: one Try around the list, so a control
        ' that throws skips every control after it in the same routine.
        Try
            ' With evaluates AppMain once, and every member below that starts with a dot is read
            ' from that one reference.
            With AppMain
                .CBprojectlabel.Select(0, 0)
                .CBprojectlabel.Select(0, 0)
                .CBlocationlabel.Select(0, 0)
                .CBcustomerlabel.Select(0, 0)
                .CBdesignerlabel.Select(0, 0)
                .CBvessellabel.Select(0, 0)
                .CBmixerlabel.Select(0, 0)
            End With
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the two note combo boxes. The dispatcher sends TabApplication here.
    ''' </summary>
    Public Sub SetCbSelectionLength0DesignInfoApplication()
        Try
            With AppMain
                .CbAddNote1.Select(0, 0)
                .CbAddNote2.Select(0, 0)
            End With
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Example of the shared Try: if CB009vesselstyle throws, the five boxes listed after it keep
    ''' their current selection, because control goes straight to the empty Catch and the routine
    ''' ends.
    ''' </summary>
    Public Sub SetCbSelectionLength0Vessel()
        Try
            With AppMain
                .CB009vesselstyle.Select(0, 0)
                .CB001bottomstyle.Select(0, 0)
                .CB002headstyle.Select(0, 0)
                .CbSealingVesselTab.Select(0, 0)
                .CbWettedPartsVesselTab.Select(0, 0)
                .CB010vesselmaterial.Select(0, 0)
            End With
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Covers the primary and secondary liquid groups. CB013viscmodel1 belongs to the primary group
    ''' and has no counterpart for the secondary liquid in this list.
    ''' </summary>
    Public Sub SetCbSelectionLength0Liquids()
        Try
            With AppMain
                .CB012primaryliquid.Select(0, 0)
                .CB013viscmodel1.Select(0, 0)
                .CB014safetyliquid1.Select(0, 0)
                .CB015secondaryliquid.Select(0, 0)
                .CB017safetyliquid2.Select(0, 0)
            End With
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Public, but the tab dispatcher calls this only while solid suspension is on for the active
    ''' design.
    ''' </summary>
    Public Sub SetCbSelectionLength0Solids()
        ' The Catch has no filter and no body, so any exception ends the routine quietly and the
        ' caller sees a normal return.
        Try
            With AppMain
                .CB50solidmaterialname.Select(0, 0)
                .CB80solidsafety.Select(0, 0)
                .CB348particlediacalc.Select(0, 0)
                .CB051particledia.Select(0, 0)
                .CB283PFSVcalculate.Select(0, 0)
                .CbSlurryViscosityMethod.Select(0, 0)
                .CbSolidsDissolution.Select(0, 0)
                .CbSolidsDiffCvalue.Select(0, 0)
            End With
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The dispatcher calls this only while solid suspension is on for the active design.
    ''' </summary>
    Public Sub SetCbSelectionLength0Particles()
        ' The three groups run in order: nine D10 to D90 value boxes, ten sieve boxes, then eleven
        ' distribution boxes. A failure in the first group therefore leaves every sieve and
        ' distribution box untouched.
        Try
            With AppMain
                .CbD10Value.Select(0, 0)
                .CbD20Value.Select(0, 0)
                .CbD30Value.Select(0, 0)
                .CbD40Value.Select(0, 0)
                .CbD50Value.Select(0, 0)
                .CbD60Value.Select(0, 0)
                .CbD70Value.Select(0, 0)
                .CbD80Value.Select(0, 0)
                .CbD90Value.Select(0, 0)

                .CbSieveD1.Select(0, 0)
                .CbSieveD2.Select(0, 0)
                .CbSieveD3.Select(0, 0)
                .CbSieveD4.Select(0, 0)
                .CbSieveD5.Select(0, 0)
                .CbSieveD6.Select(0, 0)
                .CbSieveD7.Select(0, 0)
                .CbSieveD8.Select(0, 0)
                .CbSieveD9.Select(0, 0)
                .CbSieveD10.Select(0, 0)

                ' The distribution boxes CB028psd01 to CB038psd11 carry a running prefix from
                ' CB028 to CB038. BlankTextFieldsInForms also empties these same names.
                .CB028psd01.Select(0, 0)
                .CB029psd02.Select(0, 0)
                .CB030psd03.Select(0, 0)
                .CB031psd04.Select(0, 0)
                .CB032psd05.Select(0, 0)
                .CB033psd06.Select(0, 0)
                .CB034psd07.Select(0, 0)
                .CB035psd08.Select(0, 0)
                .CB036psd09.Select(0, 0)
                .CB037psd10.Select(0, 0)
                .CB038psd11.Select(0, 0)
            End With
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The dispatcher calls this only while gas dispersion is on for the active design.
    ''' </summary>
    Public Sub SetCbSelectionLength0Gas()
        Try
            With AppMain
                ' BlankTextFieldsInForms also blanks every gas box listed here except
                ' CB019gasflowunit, which is not among the fields it empties.
                .CB018processgas.Select(0, 0)
                .CB019gasflowunit.Select(0, 0)
                .CB020molecularweight.Select(0, 0)
                .CB021gascpcvratio.Select(0, 0)
                .CB022coalescence.Select(0, 0)
                .CB023viscmodelkla.Select(0, 0)
                .CB024gassafety.Select(0, 0)
                .CbHenri.Select(0, 0)
            End With
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Four sparger slots, each with a sparger box and a direction box. The dispatcher calls this
    ''' only while gas dispersion is on.
    ''' </summary>
    Public Sub SetCbSelectionLength0Sparger()
        ' Each slot's sparger box is cleared just before its direction box. BlankTextFieldsInForms
        ' blanks the same pairs slot by slot.
        Try
            With AppMain
                .CB31sparger1.Select(0, 0)
                .CB32spargerdirection1.Select(0, 0)
                .CB31sparger2.Select(0, 0)
                .CB32spargerdirection2.Select(0, 0)
                .CB31sparger3.Select(0, 0)
                .CB32spargerdirection3.Select(0, 0)
                .CB31sparger4.Select(0, 0)
                .CB32spargerdirection4.Select(0, 0)
            End With
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Wall, bottom and tube groups, then internals and the two jacket calculation boxes. The
    ''' dispatcher calls this only while heat transfer is on for the active design.
    ''' </summary>
    Public Sub SetCbSelectionLength0Heat()
        Try
            With AppMain
                ' Wall group. Of its four boxes, BlankTextFieldsInForms empties only conductivity
                ' and resistance; CbWallFoulingRes and CbWallJacketType are not in its list. The
                ' bottom group below follows the same split.
                .CbWallConductivityk.Select(0, 0)
                .CbWallHTresistance.Select(0, 0)
                .CbWallFoulingRes.Select(0, 0)
                .CbWallJacketType.Select(0, 0)

                .CbBottomConductivityk.Select(0, 0)
                .CbBottomHTresistance.Select(0, 0)
                .CbBottomFoulingRes.Select(0, 0)
                .CbBottomJacketType.Select(0, 0)

                ' Tube group. BlankTextFieldsInForms empties CbTubeConductivityk and
                ' CbTubeFoulingRes but neither of the two resistance boxes in between.
                .CbTubeConductivityk.Select(0, 0)
                .CbCalcTubeHTresistance.Select(0, 0)
                .CbTubeHTResistance.Select(0, 0)
                .CbTubeFoulingRes.Select(0, 0)

                ' None of these last three boxes is emptied by BlankTextFieldsInForms, and none is
                ' passed to SetTextBoxBGColorToDefault.
                .CbInternalsType.Select(0, 0)
                .CbCalcWallJacketHTres.Select(0, 0)
                .CbCalcBottomJacketHTres.Select(0, 0)
            End With
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The dispatcher calls this only while heat transfer is on for the active design.
    ''' </summary>
    Public Sub SetCbSelectionLength0Thermal()
        ' SetTextBoxBGColorToDefault also resets the colour of CB024heatcapacity and
        ' CB024heatconductivity. BlankTextFieldsInForms empties all three boxes, including
        ' CBViscTempExpB.
        Try
            With AppMain
                .CBViscTempExpB.Select(0, 0)
                .CB024heatcapacity.Select(0, 0)
                .CB024heatconductivity.Select(0, 0)
            End With
        Catch

        End Try
    End Sub
    '----------------------------------------------------------------------------
    Public Sub SetCbSelectionLength0Impeller()
        ' Four impeller slots, each with drive, style, type, pump direction and blade count, then
        ' the CbGassedPgPu box for each slot. The tab dispatcher calls this without any duty gate.
        Try
            ' For slot n, from 1 to 4, style uses the prefix CB04n, type CB05n, blade count CB06n
            ' and pump direction CB07n. When ImpSet is True for that slot, BlankTextFieldsInForms
            ' keeps the blade count and pump direction text.
            With AppMain
                .CBimpellerdrive1.Select(0, 0)
                .CB041impstyle1.Select(0, 0)
                .CB051imptype1.Select(0, 0)
                .CB071pumpdir1.Select(0, 0)
                .CB061nrblades1.Select(0, 0)

                .CBimpellerdrive2.Select(0, 0)
                .CB042impstyle2.Select(0, 0)
                .CB052imptype2.Select(0, 0)
                .CB072pumpdir2.Select(0, 0)
                .CB062nrblades2.Select(0, 0)

                .CBimpellerdrive3.Select(0, 0)
                .CB043impstyle3.Select(0, 0)
                .CB053imptype3.Select(0, 0)
                .CB073pumpdir3.Select(0, 0)
                .CB063nrblades3.Select(0, 0)

                .CBimpellerdrive4.Select(0, 0)
                .CB044impstyle4.Select(0, 0)
                .CB054imptype4.Select(0, 0)
                .CB074pumpdir4.Select(0, 0)
                .CB064nrblades4.Select(0, 0)

                ' The gassed boxes for all four slots come after every slot's main group, so a
                ' throw in any slot above leaves all four of them unchanged.
                ' BlankTextFieldsInForms does not empty them.
                .CbGassedPgPu1.Select(0, 0)
                .CbGassedPgPu2.Select(0, 0)
                .CbGassedPgPu3.Select(0, 0)
                .CbGassedPgPu4.Select(0, 0)

            End With
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' There is one style box for each baffle set from 1 to 4. CB028 and CB029 here are baffle
    ''' boxes, separate from CB028psd01 and CB029psd02 on the particle-size tab.
    ''' </summary>
    Public Sub SetCbSelectionLength0Baffles()
        Try
            With AppMain
                .CB027bafflestyle1.Select(0, 0)
                .CB028bafflestyle2.Select(0, 0)
                .CB029bafflestyle3.Select(0, 0)
                .CB030bafflestyle4.Select(0, 0)
            End With
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Fields are grouped by field type, not by drive: four styles, then four motor ratings,
    ''' speeds, rotations, torques and shaft types. A throw on drive 1's style box therefore skips
    ''' every later field type on all four drives.
    ''' </summary>
    Public Sub SetCbSelectionLength0Drive()
        Try
            With AppMain
                .CBDriveStyle1.Select(0, 0)
                .CBDriveStyle2.Select(0, 0)
                .CBDriveStyle3.Select(0, 0)
                .CBDriveStyle4.Select(0, 0)
                .CB059motorkw1.Select(0, 0)
                .CB059motorkw2.Select(0, 0)
                .CB059motorkw3.Select(0, 0)
                .CB059motorkw4.Select(0, 0)
                ' Of the combo boxes in this routine, BlankTextFieldsInForms empties only the
                ' style and motor rating of each drive. Speed, rotation, torque and shaft type
                ' boxes are not in its list.
                .CbRPMspeed1.Select(0, 0)
                .CbRPMspeed2.Select(0, 0)
                .CbRPMspeed3.Select(0, 0)
                .CbRPMspeed4.Select(0, 0)
                .CBrotation1.Select(0, 0)
                .CBrotation2.Select(0, 0)
                .CBrotation3.Select(0, 0)
                .CBrotation4.Select(0, 0)
                .CbShaftTorque1.Select(0, 0)
                .CbShaftTorque2.Select(0, 0)
                .CbShaftTorque3.Select(0, 0)
                .CbShaftTorque4.Select(0, 0)
                .CbShaftType1.Select(0, 0)
                .CbShaftType2.Select(0, 0)
                .CbShaftType3.Select(0, 0)
                .CbShaftType4.Select(0, 0)
            End With
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Eleven settings for each of drives 1 to 4, grouped by field type, so the 44 boxes run four
    ''' at a time. The last two boxes carry no drive number.
    ''' </summary>
    Public Sub SetCbSelectionLength0Mechanical()
        Try
            With AppMain
                .CB007sealing1.Select(0, 0)
                .CB007sealing2.Select(0, 0)
                .CB007sealing3.Select(0, 0)
                .CB007sealing4.Select(0, 0)
                .CbServiceF1.Select(0, 0)
                .CbServiceF2.Select(0, 0)
                .CbServiceF3.Select(0, 0)
                .CbServiceF4.Select(0, 0)
                .CbFlange1.Select(0, 0)
                .CbFlange2.Select(0, 0)
                .CbFlange3.Select(0, 0)
                .CbFlange4.Select(0, 0)
                .CbFlangeRating1.Select(0, 0)
                .CbFlangeRating2.Select(0, 0)
                .CbFlangeRating3.Select(0, 0)
                .CbFlangeRating4.Select(0, 0)
                .CbMdMotorSpeed1.Select(0, 0)
                .CbMdMotorSpeed2.Select(0, 0)
                .CbMdMotorSpeed3.Select(0, 0)
                .CbMdMotorSpeed4.Select(0, 0)
                .CbMdVoltageHz1.Select(0, 0)
                .CbMdVoltageHz2.Select(0, 0)
                .CbMdVoltageHz3.Select(0, 0)
                .CbMdVoltageHz4.Select(0, 0)
                .CbMdMotorCover1.Select(0, 0)
                .CbMdMotorCover2.Select(0, 0)
                .CbMdMotorCover3.Select(0, 0)
                .CbMdMotorCover4.Select(0, 0)
                .CbMdGearboxStyle1.Select(0, 0)
                .CbMdGearboxStyle2.Select(0, 0)
                .CbMdGearboxStyle3.Select(0, 0)
                .CbMdGearboxStyle4.Select(0, 0)
                .CbMdLubrication1.Select(0, 0)
                .CbMdLubrication2.Select(0, 0)
                .CbMdLubrication3.Select(0, 0)
                .CbMdLubrication4.Select(0, 0)
                .CbMdPaintSystem1.Select(0, 0)
                .CbMdPaintSystem2.Select(0, 0)
                .CbMdPaintSystem3.Select(0, 0)
                .CbMdPaintSystem4.Select(0, 0)
                .CbMdColor1.Select(0, 0)
                .CbMdColor2.Select(0, 0)
                .CbMdColor3.Select(0, 0)
                .CbMdColor4.Select(0, 0)

                ' CB008wettedmaterial is also blanked in BlankTextFieldsInForms. CbMdSurfaceFinish
                ' is not.
                .CB008wettedmaterial.Select(0, 0)
                .CbMdSurfaceFinish.Select(0, 0)
            End With
        Catch

        End Try
    End Sub

    '-------------------------------------------------------------------------------
    Public Sub SetTextBoxBGColorToDefault()
        ' Puts every listed input back to its default background through SetInputColorToDefault,
        ' which also clears each field's selection. The helper has its own Try, so a single
        ' failing control does not stop the list. The outer Try only covers failures in getting a
        ' control reference here.
        Try
            ' Each call resets one control from its own Enabled state and the shared colour
            ' fields. The order of the calls below therefore does not change the resulting
            ' colours.
            With AppMain
                SetInputColorToDefault(.TbLiqFlowRate)
                SetInputColorToDefault(.TB001projectname)
                SetInputColorToDefault(.TB002location)
                SetInputColorToDefault(.TB003customer)
                SetInputColorToDefault(.TB004designer)
                SetInputColorToDefault(.TB005vesselmanufacturer)
                SetInputColorToDefault(.TB006mixermanufacturer)
                SetInputColorToDefault(.TB007projectdescription)
                SetInputColorToDefault(.TB007processdescription)
                SetInputColorToDefault(.TB008designinfo)
                SetInputColorToDefault(.TB009UserNotes)
                ' Vessel geometry and operating-condition fields. BlankTextFieldsInForms empties
                ' these same names, plus TB013bottomdepth and TB014topheaddepth, which are not
                ' reset here.
                SetInputColorToDefault(.TB010straightside)
                SetInputColorToDefault(.TB010straightside2)
                SetInputColorToDefault(.TB010straightside3)
                SetInputColorToDefault(.TB011vesseldiameter)
                SetInputColorToDefault(.TB011vesseldiameter2)
                SetInputColorToDefault(.TB012vesselwidth)
                SetInputColorToDefault(.TB011vesseldiameter)
                SetInputColorToDefault(.TB016wallthickness)
                SetInputColorToDefault(.TB017bottomthickness)
                SetInputColorToDefault(.TB018operatingtemp)
                SetInputColorToDefault(.TB019operatingpressure)
                SetInputColorToDefault(.TB020level)

                ' The primary liquid's text properties. The combo boxes CB012primaryliquid and
                ' CB014safetyliquid1 that are blanked beside them in BlankTextFieldsInForms are
                ' not passed to the helper, so their background is not reset here.
                SetInputColorToDefault(.TB021density1)
                SetInputColorToDefault(.TB022viscosity1)
                SetInputColorToDefault(.TB023flowindex1)
                SetInputColorToDefault(.TB024yieldstress1)
                ' Combo boxes go through the same helper. Because it binds late, any control with
                ' Enabled, BackColor and Select(start, length) is accepted.
                SetInputColorToDefault(.CB024heatcapacity)
                SetInputColorToDefault(.CB024heatconductivity)
                SetInputColorToDefault(.TB025density2)
                SetInputColorToDefault(.TB023viscosity2)

                ' These are the amount fields only. The CB028psd01 to CB038psd11 boxes that
                ' BlankTextFieldsInForms empties just before the amounts are not passed to the
                ' helper.
                SetInputColorToDefault(.TB039amount01)
                SetInputColorToDefault(.TB040amount02)
                SetInputColorToDefault(.TB041amount03)
                SetInputColorToDefault(.TB042amount04)
                SetInputColorToDefault(.TB043amount04)
                SetInputColorToDefault(.TB044amount05)
                SetInputColorToDefault(.TB045amount06)
                SetInputColorToDefault(.TB046amount07)
                SetInputColorToDefault(.TB047amount08)
                SetInputColorToDefault(.TB048amount09)
                SetInputColorToDefault(.TB049solidsdescription)
                SetInputColorToDefault(.TB052particlefsv)
                SetInputColorToDefault(.TB053weightpercent)
                SetInputColorToDefault(.TB054volumepercent)

                ' Only two gas fields have text boxes. The gas combo boxes such as CB018processgas
                ' are blanked elsewhere but get no colour reset in this routine.
                SetInputColorToDefault(.TB055gasflow)
                SetInputColorToDefault(.TB057gasdiffcoeff)

                SetInputColorToDefault(.CB024heatcapacity)
                SetInputColorToDefault(.CB024heatconductivity)

                ' Heat-transfer text inputs for wall, bottom and coil tubes. The Cb conductivity
                ' and resistance boxes of those groups are not in this list.
                SetInputColorToDefault(.TB249wallareajacketed)
                SetInputColorToDefault(.TB253wallhtfluidtemp)
                SetInputColorToDefault(.TB254bottomjacketed)
                SetInputColorToDefault(.TB258bottomhtfluidtemp)
                SetInputColorToDefault(.TB259tubediameter)
                SetInputColorToDefault(.TB260tubewallthickness)
                SetInputColorToDefault(.TB261tubeshorizontal)
                SetInputColorToDefault(.TB262idinnerloop)
                SetInputColorToDefault(.TB263idouterloop)
                SetInputColorToDefault(.TB264tubesvertical)
                SetInputColorToDefault(.TB265tubeslowest)
                SetInputColorToDefault(.TB266tubeshighest)
                SetInputColorToDefault(.TB269coilhtfluidtemp)
                SetInputColorToDefault(.TB470additiondensity)
                SetInputColorToDefault(.TB471additionviscosity)

                ' Impeller slot 1's text inputs. This reset has no ImpSet test, so TB131firstc1
                ' and TB141lastc1 get the default colour even when BlankTextFieldsInForms keeps
                ' their text.
                SetInputColorToDefault(.TB081D1)
                SetInputColorToDefault(.TB091bladewidth1)
                SetInputColorToDefault(.TB111bladeangle1)
                SetInputColorToDefault(.TB121impnr1)
                SetInputColorToDefault(.TB131firstc1)
                SetInputColorToDefault(.TB141lastc1)

                ' Slots 2 to 4 repeat the same six fields, with the slot number as the last digit
                ' of each name.
                SetInputColorToDefault(.TB082D2)
                SetInputColorToDefault(.TB092bladewidth2)
                SetInputColorToDefault(.TB112bladeangle2)
                SetInputColorToDefault(.TB122impnr2)
                SetInputColorToDefault(.TB132firstc2)
                SetInputColorToDefault(.TB142lastc2)

                SetInputColorToDefault(.TB083D3)
                SetInputColorToDefault(.TB093bladewidth3)
                SetInputColorToDefault(.TB113bladeangle3)
                SetInputColorToDefault(.TB123impnr3)
                SetInputColorToDefault(.TB133firstc3)
                SetInputColorToDefault(.TB143lastc3)

                SetInputColorToDefault(.TB084D4)
                SetInputColorToDefault(.TB094bladewidth4)
                SetInputColorToDefault(.TB114bladeangle4)
                SetInputColorToDefault(.TB124impnr4)
                SetInputColorToDefault(.TB134firstc4)
                SetInputColorToDefault(.TB144lastc4)

                ' Eight fields for each baffle set from 1 to 4. The style boxes CB027bafflestyle1
                ' to CB030bafflestyle4 are blanked in BlankTextFieldsInForms but get no colour
                ' reset here.
                SetInputColorToDefault(.TB151nrbaffles1)
                SetInputColorToDefault(.TB161bafflewidth1)
                SetInputColorToDefault(.TB171bafflethickness1)
                SetInputColorToDefault(.TB181baffletowall1)
                SetInputColorToDefault(.TB191bafflebottom1)
                SetInputColorToDefault(.TB201baffletop1)
                SetInputColorToDefault(.TB211fblocdeg1)
                SetInputColorToDefault(.TB215lblocdeg1)

                SetInputColorToDefault(.TB152nrbaffles2)
                SetInputColorToDefault(.TB162bafflewidth2)
                SetInputColorToDefault(.TB172bafflethickness2)
                SetInputColorToDefault(.TB182baffletowall2)
                SetInputColorToDefault(.TB192bafflebottom2)
                SetInputColorToDefault(.TB202baffletop2)
                SetInputColorToDefault(.TB212fblocdeg2)
                SetInputColorToDefault(.TB216lblocdeg2)

                SetInputColorToDefault(.TB153nrbaffles3)
                SetInputColorToDefault(.TB163bafflewidth3)
                SetInputColorToDefault(.TB173bafflethickness3)
                SetInputColorToDefault(.TB183baffletowall3)
                SetInputColorToDefault(.TB193bafflebottom3)
                SetInputColorToDefault(.TB203baffletop3)
                SetInputColorToDefault(.TB213fblocdeg3)
                SetInputColorToDefault(.TB217lblocdeg3)

                SetInputColorToDefault(.TB154nrbaffles4)
                SetInputColorToDefault(.TB164bafflewidth4)
                SetInputColorToDefault(.TB174bafflethickness4)
                SetInputColorToDefault(.TB184baffletowall4)
                SetInputColorToDefault(.TB194bafflebottom4)
                SetInputColorToDefault(.TB204baffletop4)
                SetInputColorToDefault(.TB214fblocdeg4)
                SetInputColorToDefault(.TB218lblocdeg4)

                ' Six fields for each of divider sets 1 to 4, in the same grouping
                ' BlankTextFieldsInForms uses.
                SetInputColorToDefault(.TB271nrdividers1)
                SetInputColorToDefault(.TB281dividerthickness1)
                SetInputColorToDefault(.TB291dividerid1)
                SetInputColorToDefault(.TB301dividerod1)
                SetInputColorToDefault(.TB401dividerbottom1)
                SetInputColorToDefault(.TB405dividerbottom5)

                SetInputColorToDefault(.TB272nrdividers2)
                SetInputColorToDefault(.TB282dividerthickness2)
                SetInputColorToDefault(.TB292dividerid2)
                SetInputColorToDefault(.TB302dividerod2)
                SetInputColorToDefault(.TB402dividerbottom2)
                SetInputColorToDefault(.TB402dividerbottom6)

                SetInputColorToDefault(.TB273nrdividers3)
                SetInputColorToDefault(.TB283dividerthickness3)
                SetInputColorToDefault(.TB293dividerid3)
                SetInputColorToDefault(.TB303dividerod3)
                SetInputColorToDefault(.TB403dividerbottom3)
                SetInputColorToDefault(.TB407dividerbottom7)

                SetInputColorToDefault(.TB274nrdividers4)
                SetInputColorToDefault(.TB284dividerthickness4)
                SetInputColorToDefault(.TB294dividerid4)
                SetInputColorToDefault(.TB304dividerod4)
                SetInputColorToDefault(.TB404dividerbottom4)
                SetInputColorToDefault(.TB408dividerbottom8)

                SetInputColorToDefault(.TB411dtidtop1)
                SetInputColorToDefault(.TB421dtidbottom1)
                SetInputColorToDefault(.TB431dtoffbottom1)
                SetInputColorToDefault(.TB441dtheight1)
                SetInputColorToDefault(.TB451dtthickness1)
                SetInputColorToDefault(.TB480statoroffbottom)
                SetInputColorToDefault(.TB481statorheight)

                SetInputColorToDefault(.TB412dtidtop2)
                SetInputColorToDefault(.TB422dtidbottom2)
                SetInputColorToDefault(.TB432dtoffbottom2)
                SetInputColorToDefault(.TB442dtheight2)
                SetInputColorToDefault(.TB452dtthickness2)

                SetInputColorToDefault(.TB413dtidtop3)
                SetInputColorToDefault(.TB423dtidbottom3)
                SetInputColorToDefault(.TB433dtoffbottom3)
                SetInputColorToDefault(.TB443dtheight3)
                SetInputColorToDefault(.TB453dtthickness3)

                SetInputColorToDefault(.TB414dtidtop4)
                SetInputColorToDefault(.TB424dtidbottom4)
                SetInputColorToDefault(.TB434dtoffbottom4)
                SetInputColorToDefault(.TB444dtheight4)
                ' TBDriveName1 sits among the draft tube 4 fields here, the same place it has in
                ' BlankTextFieldsInForms.
                SetInputColorToDefault(.TBDriveName1)
                SetInputColorToDefault(.TB454dtthickness4)

                ' Drive 1's remaining text fields. Drives 2 to 4 below each start with their own
                ' name box, while drive 1's name box was reset just above.
                SetInputColorToDefault(.TB508maximumload1)
                SetInputColorToDefault(.TB062revspeed1)
                SetInputColorToDefault(.TBdriveMtngHeight1)
                SetInputColorToDefault(.TbShaftdiameter1)
                SetInputColorToDefault(.TbShaftoffbottom1)
                SetInputColorToDefault(.TB510offcenterdistance1)
                SetInputColorToDefault(.TB511offcenterangle1)

                SetInputColorToDefault(.TBDriveName2)
                SetInputColorToDefault(.TB508maximumload2)
                SetInputColorToDefault(.TB062revspeed2)
                SetInputColorToDefault(.TBdriveMtngHeight2)
                SetInputColorToDefault(.TbShaftdiameter2)
                SetInputColorToDefault(.TbShaftoffbottom2)
                SetInputColorToDefault(.TB510offcenterdistance2)
                SetInputColorToDefault(.TB511offcenterangle2)

                SetInputColorToDefault(.TBDriveName3)
                SetInputColorToDefault(.TB508maximumload3)
                SetInputColorToDefault(.TB062revspeed3)
                SetInputColorToDefault(.TBdriveMtngHeight3)
                SetInputColorToDefault(.TbShaftdiameter3)
                SetInputColorToDefault(.TbShaftoffbottom3)
                SetInputColorToDefault(.TB510offcenterdistance3)
                SetInputColorToDefault(.TB511offcenterangle3)

                SetInputColorToDefault(.TBDriveName4)
                SetInputColorToDefault(.TB508maximumload4)
                SetInputColorToDefault(.TB062revspeed4)
                SetInputColorToDefault(.TBdriveMtngHeight4)
                SetInputColorToDefault(.TbShaftdiameter4)
                SetInputColorToDefault(.TbShaftoffbottom4)
                SetInputColorToDefault(.TB510offcenterdistance4)
                SetInputColorToDefault(.TB511offcenterangle4)

                ' Eight text fields for each sparger slot from 1 to 4. The CB31 and CB32 combo
                ' boxes of each slot are not passed to the helper.
                SetInputColorToDefault(.TB239fractiongasflow1)
                SetInputColorToDefault(.TB231spargerd1)
                SetInputColorToDefault(.TB234nrholes1)
                SetInputColorToDefault(.TB236holediameter1)
                SetInputColorToDefault(.TB237nrspargers1)
                SetInputColorToDefault(.TB237spgoffbottom1)
                SetInputColorToDefault(.TB238spgoffbottom1)
                SetInputColorToDefault(.TB45spargerodf1)

                SetInputColorToDefault(.TB239fractiongasflow2)
                SetInputColorToDefault(.TB231spargerd2)
                SetInputColorToDefault(.TB234nrholes2)
                SetInputColorToDefault(.TB236holediameter2)
                SetInputColorToDefault(.TB237nrspargers2)
                SetInputColorToDefault(.TB237spgoffbottom2)
                SetInputColorToDefault(.TB238spgoffbottom2)
                SetInputColorToDefault(.TB45spargerodf2)

                SetInputColorToDefault(.TB239fractiongasflow3)
                SetInputColorToDefault(.TB231spargerd3)
                SetInputColorToDefault(.TB234nrholes3)
                SetInputColorToDefault(.TB236holediameter3)
                SetInputColorToDefault(.TB237nrspargers3)
                SetInputColorToDefault(.TB237spgoffbottom3)
                SetInputColorToDefault(.TB238spgoffbottom3)
                SetInputColorToDefault(.TB45spargerodf3)

                SetInputColorToDefault(.TB239fractiongasflow4)
                SetInputColorToDefault(.TB231spargerd4)
                SetInputColorToDefault(.TB234nrholes4)
                SetInputColorToDefault(.TB236holediameter4)
                SetInputColorToDefault(.TB237nrspargers4)
                SetInputColorToDefault(.TB237spgoffbottom4)
                SetInputColorToDefault(.TB238spgoffbottom4)
                SetInputColorToDefault(.TB45spargerodf4)

                ' TB041volume is a text box. BlankTextFieldsInForms empties it in among the volume
                ' result labels.
                SetInputColorToDefault(.TB041volume)

                SetInputColorToDefault(.DTlabelentry)
                SetInputColorToDefault(.DTcommententry)

                SetInputColorToDefault(.TbParticleDensity)

                ' As in BlankTextFieldsInForms, these are reached through PanelScaleUp rather than
                ' the With target AppMain.
                SetInputColorToDefault(PanelScaleUp.TbScaleUpNewVesselDiameter)
                SetInputColorToDefault(PanelScaleUp.TbScaleUpNewSSD)
                SetInputColorToDefault(PanelScaleUp.TbScaleUpNewPressure)
                ' From here on, a leading dot again means the With target AppMain.
                SetInputColorToDefault(.CbInterfacialTension)
                SetInputColorToDefault(.TbDropletVolumePercentageValue)

                SetInputColorToDefault(.TbLiqFlowRate)

                ' Custom correlation inputs and oxygen-transfer targets. The labels that show
                ' their results, such as LbKlaCustomValue and LbHoldupCustom, are emptied in
                ' BlankTextFieldsInForms but get no colour reset here.
                SetInputColorToDefault(.TbKlaA)
                SetInputColorToDefault(.TbKlaB)
                SetInputColorToDefault(.TbKlaC)
                SetInputColorToDefault(.TbHldpF)
                SetInputColorToDefault(.TbHldpG)
                SetInputColorToDefault(.TbHldpH)
                SetInputColorToDefault(.TbMoleFractionO2)
                SetInputColorToDefault(.TbTargetOTR)
                SetInputColorToDefault(.TbMinO2inLiq)
                SetInputColorToDefault(.TbCO2O2)

                ' Calibration, effectiveness, stream count, total flow and inlet temperature each
                ' come as three fields. The calibration group runs walls, coils, bottom; the
                ' others run wall, bottom, coils. BlankTextFieldsInForms empties none of the
                ' fields from here to the end.
                SetInputColorToDefault(.TbFilmHtcCalibrationWalls)
                SetInputColorToDefault(.TbFilmHtcCalibrationCoils)
                SetInputColorToDefault(.TbFilmHtcCalibrationBottom)

                SetInputColorToDefault(.TbThrmEffectivenessWalls)
                SetInputColorToDefault(.TbThrmEffectivenessBottom)
                SetInputColorToDefault(.TbThrmEffectivenessCoils)

                SetInputColorToDefault(.TbThrmNrStreamsWall)
                SetInputColorToDefault(.TbThrmNrStreamsBottom)
                SetInputColorToDefault(.TbThrmNrStreamsCoils)

                SetInputColorToDefault(.TbThrmTotalFlowWall)
                SetInputColorToDefault(.TbThrmTotalFlowBottom)
                SetInputColorToDefault(.TbThrmTotalFlowCoils)

                SetInputColorToDefault(.TbThrmInletTWall)
                SetInputColorToDefault(.TbThrmInletTBottom)
                SetInputColorToDefault(.TbThrmInletTCoils)

                SetInputColorToDefault(.TbThermalFheatCapacity)
                SetInputColorToDefault(.TbThermalFconductivity)
                SetInputColorToDefault(.TbThermalFdensity)
                SetInputColorToDefault(.TbThermalFviscosity)

                SetInputColorToDefault(.TbThrmHeatGenSpecific)
                SetInputColorToDefault(.TbThrmProcessTemp)

            End With
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets one input to the enabled or disabled background and drops any text selection. The
    ''' colour follows Enabled at the moment of the call. A control enabled or disabled afterwards
    ''' keeps the colour chosen here, so call this after the new design's fields have been switched
    ''' on or off. Enabled also reads False while a parent container is disabled, so fields on a
    ''' disabled panel get the disabled colour.
    ''' </summary>
    Public Sub SetInputColorToDefault(TheObject As Object)
        ' A Nothing argument fails on the first member access, so neither colour nor selection
        ' changes and the call returns normally.
        Try
            ' TheObject is typed Object, so Enabled, BackColor and Select are bound at run time,
            ' which needs Option Strict Off. The lower-case "enabled" still resolves because
            ' Visual Basic member names are not case-sensitive. Any control with those three
            ' members works, which is why combo boxes are passed here alongside text boxes.
            If TheObject.enabled Then
                ' SyvivelTBbackColor and SyvivelTBdisabledColor are read on every call, so a
                ' change to them shows on the next reset.
                TheObject.BackColor = SyvivelTBbackColor
            Else
                ' ReadOnly is never consulted. A read-only text box that is still enabled gets the
                ' enabled colour, not this one.
                TheObject.BackColor = SyvivelTBdisabledColor
            End If
            ' The colour is set before this call, so an object without Select(start, length) still
            ' gets its colour. The missing member raises an exception that the Catch below
            ' swallows, and a failure here never reaches the caller.
            TheObject.Select(0, 0)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Empties the inputs and result labels for a new design. DsgnActive, ImpSet, ImpellerStyleAD
    ''' and ImpCount must already describe the design being cleared, because they decide which
    ''' impeller fields survive. Every assignment that changes a value raises TextChanged, so
    ''' handlers on these fields run during the clear. All of it shares one Try: an exception
    ''' partway through leaves every later field as it was, with no sign of it.
    ''' </summary>
    Public Sub BlankTextFieldsInForms()
        Try
            With AppMain
                .TbLiqFlowRate.Text = ""


                ' Only Text is set on combo boxes, never Items, so each box keeps its list of
                ' choices after the clear.
                .CB008wettedmaterial.Text = ""
                .TB010straightside.Text = ""
                .TB010straightside2.Text = ""
                .TB010straightside3.Text = ""
                .TB011vesseldiameter.Text = ""
                .TB011vesseldiameter2.Text = ""
                .TB012vesselwidth.Text = ""
                .TB011vesseldiameter.Text = ""
                ' Bottom depth and top head depth are emptied here but are not passed to
                ' SetTextBoxBGColorToDefault, so their background stays whatever it was.
                .TB013bottomdepth.Text = ""
                .TB014topheaddepth.Text = ""
                .CB010vesselmaterial.Text = ""
                .TB016wallthickness.Text = ""
                .TB017bottomthickness.Text = ""
                .TB018operatingtemp.Text = ""
                .TB019operatingpressure.Text = ""
                .TB020level.Text = ""

                ' CB013viscmodel1, which SetCbSelectionLength0Liquids handles alongside these
                ' boxes, is not among the fields emptied here.
                .CB012primaryliquid.Text = ""
                .TB021density1.Text = ""
                .TB022viscosity1.Text = ""
                .TB023flowindex1.Text = ""
                .TB024yieldstress1.Text = ""
                .CB014safetyliquid1.Text = ""
                .CB014safetyliquid1.Text = ""
                .CB024heatcapacity.Text = ""
                .CB024heatconductivity.Text = ""

                .CB015secondaryliquid.Text = ""
                .TB025density2.Text = ""
                .TB023viscosity2.Text = ""
                .CB017safetyliquid2.Text = ""

                ' Distribution boxes and their amounts are blanked as two separate runs: all
                ' eleven boxes first, then the amounts.
                .CB028psd01.Text = ""
                .CB029psd02.Text = ""
                .CB030psd03.Text = ""
                .CB031psd04.Text = ""
                .CB032psd05.Text = ""
                .CB033psd06.Text = ""
                .CB034psd07.Text = ""
                .CB035psd08.Text = ""
                .CB036psd09.Text = ""
                .CB037psd10.Text = ""
                .CB038psd11.Text = ""
                .TB039amount01.Text = ""
                .TB040amount02.Text = ""
                .TB041amount03.Text = ""
                .TB042amount04.Text = ""
                .TB043amount04.Text = ""
                .TB044amount05.Text = ""
                .TB045amount06.Text = ""
                .TB046amount07.Text = ""
                .TB047amount08.Text = ""
                .TB048amount09.Text = ""
                .TB049solidsdescription.Text = ""
                ' The solids-tab boxes CB348particlediacalc, CB283PFSVcalculate,
                ' CbSlurryViscosityMethod, CbSolidsDissolution and CbSolidsDiffCvalue are not
                ' among the fields emptied here.
                .CB50solidmaterialname.Text = ""
                .CB051particledia.Text = ""
                .TB052particlefsv.Text = ""
                .TB053weightpercent.Text = ""
                .TB054volumepercent.Text = ""
                .CB80solidsafety.Text = ""

                .CB018processgas.Text = ""
                .TB055gasflow.Text = ""
                .CB020molecularweight.Text = ""
                .TB057gasdiffcoeff.Text = ""
                .CB021gascpcvratio.Text = ""
                .CB022coalescence.Text = ""
                .CB023viscmodelkla.Text = ""
                .CB024gassafety.Text = ""
                .CB024heatcapacity.Text = ""
                .CB024heatconductivity.Text = ""

                .TB249wallareajacketed.Text = ""
                .CbWallConductivityk.Text = ""
                .CbWallHTresistance.Text = ""
                .TB253wallhtfluidtemp.Text = ""
                .TB254bottomjacketed.Text = ""
                .CbBottomConductivityk.Text = ""
                .CbBottomHTresistance.Text = ""
                .TB258bottomhtfluidtemp.Text = ""
                .TB259tubediameter.Text = ""
                .TB260tubewallthickness.Text = ""
                .TB261tubeshorizontal.Text = ""
                .TB262idinnerloop.Text = ""
                .TB263idouterloop.Text = ""
                .TB264tubesvertical.Text = ""
                .TB265tubeslowest.Text = ""
                .TB266tubeshighest.Text = ""
                .CbTubeConductivityk.Text = ""
                .CbTubeFoulingRes.Text = ""
                .TB269coilhtfluidtemp.Text = ""

                .TB470additiondensity.Text = ""
                .TB471additionviscosity.Text = ""

                ' The keep-or-blank tests below read the ImpSet, ImpellerStyleAD and ImpCount
                ' arrays, not these boxes, so emptying style and type first does not feed into
                ' those tests.
                .CB041impstyle1.Text = ""
                .CB051imptype1.Text = ""
                ' Index 0 of ImpSet, ImpellerStyleAD and ImpCount is impeller 1, up to index 3 for
                ' impeller 4. When ImpSet is True for the active design, blade count, pump
                ' direction, and first and last clearance keep their text. Style, type, drive,
                ' diameter, blade width, blade angle and number are always blanked.
                If ImpSet(0, DsgnActive) = False Then .CB061nrblades1.Text = ""
                If ImpSet(0, DsgnActive) = False Then .CB071pumpdir1.Text = ""
                .CBimpellerdrive1.Text = ""
                .TB081D1.Text = ""
                .TB091bladewidth1.Text = ""
                .TB111bladeangle1.Text = ""
                .TB121impnr1.Text = ""
                ' Example: with ImpSet(0, DsgnActive) True and style "Viscous", both TB131firstc1
                ' and TB141lastc1 keep their text. With ImpSet True, style "Axial" and ImpCount 1,
                ' TB131firstc1 is kept but TB141lastc1 is blanked two lines down.
                If ImpSet(0, DsgnActive) = False Then .TB131firstc1.Text = ""
                If ImpSet(0, DsgnActive) = False Then .TB141lastc1.Text = ""
                ' Blanks impeller 1's last clearance even when ImpSet(0) is True, as long as the
                ' style is anything other than exactly "Viscous" and the count is at most one.
                ' Example: style "Axial" with ImpCount 1 is blanked, while ImpCount 2, or style
                ' "Viscous", keeps the value. And evaluates both sides, so both arrays are read
                ' every time.
                If ImpellerStyleAD(0, DsgnActive) <> "Viscous" And ImpCount(0, DsgnActive) <= 1 Then .TB141lastc1.Text = ""

                .CB042impstyle2.Text = ""
                .CB052imptype2.Text = ""
                ' Same rules as impeller 1, with index 1 for impeller 2; the blocks for impellers
                ' 3 and 4 use indexes 2 and 3.
                If ImpSet(1, DsgnActive) = False Then .CB062nrblades2.Text = ""
                If ImpSet(1, DsgnActive) = False Then .CB072pumpdir2.Text = ""
                .CBimpellerdrive2.Text = ""
                .TB082D2.Text = ""
                .TB092bladewidth2.Text = ""
                .TB112bladeangle2.Text = ""
                .TB122impnr2.Text = ""
                If ImpSet(1, DsgnActive) = False Then .TB132firstc2.Text = ""
                If ImpSet(1, DsgnActive) = False Then .TB142lastc2.Text = ""
                ' A count of 0 also meets the <= 1 test. Example: ImpCount(1, DsgnActive) = 0 with
                ' any style other than "Viscous" blanks TB142lastc2, even when ImpSet(1,
                ' DsgnActive) is True.
                If ImpellerStyleAD(1, DsgnActive) <> "Viscous" And ImpCount(1, DsgnActive) <= 1 Then .TB142lastc2.Text = ""

                .CB043impstyle3.Text = ""
                .CB053imptype3.Text = ""
                If ImpSet(2, DsgnActive) = False Then .CB063nrblades3.Text = ""
                If ImpSet(2, DsgnActive) = False Then .CB073pumpdir3.Text = ""
                .CBimpellerdrive3.Text = ""
                .TB083D3.Text = ""
                .TB093bladewidth3.Text = ""
                .TB113bladeangle3.Text = ""
                .TB123impnr3.Text = ""
                If ImpSet(2, DsgnActive) = False Then .TB133firstc3.Text = ""
                If ImpSet(2, DsgnActive) = False Then .TB143lastc3.Text = ""
                ' The style test is a string comparison under Option Compare. With the default
                ' Binary setting, "viscous" in lower case counts as a different style, so
                ' TB143lastc3 is blanked.
                If ImpellerStyleAD(2, DsgnActive) <> "Viscous" And ImpCount(2, DsgnActive) <= 1 Then .TB143lastc3.Text = ""

                .CB044impstyle4.Text = ""
                .CB054imptype4.Text = ""
                If ImpSet(3, DsgnActive) = False Then .CB064nrblades4.Text = ""
                If ImpSet(3, DsgnActive) = False Then .CB074pumpdir4.Text = ""
                .CBimpellerdrive4.Text = ""
                .TB084D4.Text = ""
                .TB094bladewidth4.Text = ""
                .TB114bladeangle4.Text = ""
                .TB124impnr4.Text = ""
                If ImpSet(3, DsgnActive) = False Then .TB134firstc4.Text = ""
                If ImpSet(3, DsgnActive) = False Then .TB144lastc4.Text = ""
                If ImpellerStyleAD(3, DsgnActive) <> "Viscous" And ImpCount(3, DsgnActive) <= 1 Then .TB144lastc4.Text = ""

                ' Each baffle set's style box is blanked together with its eight text fields. Set
                ' n uses the digit n at the end of each name.
                .CB027bafflestyle1.Text = ""
                .TB151nrbaffles1.Text = ""
                .TB161bafflewidth1.Text = ""
                .TB171bafflethickness1.Text = ""
                .TB181baffletowall1.Text = ""
                .TB191bafflebottom1.Text = ""
                .TB201baffletop1.Text = ""
                .TB211fblocdeg1.Text = ""
                .TB215lblocdeg1.Text = ""

                .CB028bafflestyle2.Text = ""
                .TB152nrbaffles2.Text = ""
                .TB162bafflewidth2.Text = ""
                .TB172bafflethickness2.Text = ""
                .TB182baffletowall2.Text = ""
                .TB192bafflebottom2.Text = ""
                .TB202baffletop2.Text = ""
                .TB212fblocdeg2.Text = ""
                .TB216lblocdeg2.Text = ""

                .CB029bafflestyle3.Text = ""
                .TB153nrbaffles3.Text = ""
                .TB163bafflewidth3.Text = ""
                .TB173bafflethickness3.Text = ""
                .TB183baffletowall3.Text = ""
                .TB193bafflebottom3.Text = ""
                .TB203baffletop3.Text = ""
                .TB213fblocdeg3.Text = ""
                .TB217lblocdeg3.Text = ""

                .CB030bafflestyle4.Text = ""
                .TB154nrbaffles4.Text = ""
                .TB164bafflewidth4.Text = ""
                .TB174bafflethickness4.Text = ""
                .TB184baffletowall4.Text = ""
                .TB194bafflebottom4.Text = ""
                .TB204baffletop4.Text = ""
                .TB214fblocdeg4.Text = ""
                .TB218lblocdeg4.Text = ""

                .TB271nrdividers1.Text = ""
                .TB281dividerthickness1.Text = ""
                .TB291dividerid1.Text = ""
                .TB301dividerod1.Text = ""
                .TB401dividerbottom1.Text = ""
                .TB405dividerbottom5.Text = ""

                .TB272nrdividers2.Text = ""
                .TB282dividerthickness2.Text = ""
                .TB292dividerid2.Text = ""
                .TB302dividerod2.Text = ""
                .TB402dividerbottom2.Text = ""
                .TB402dividerbottom6.Text = ""

                .TB273nrdividers3.Text = ""
                .TB283dividerthickness3.Text = ""
                .TB293dividerid3.Text = ""
                .TB303dividerod3.Text = ""
                .TB403dividerbottom3.Text = ""
                .TB407dividerbottom7.Text = ""

                .TB274nrdividers4.Text = ""
                .TB284dividerthickness4.Text = ""
                .TB294dividerid4.Text = ""
                .TB304dividerod4.Text = ""
                .TB404dividerbottom4.Text = ""
                .TB408dividerbottom8.Text = ""

                ' Draft tube 1's five fields come first, then the stator's two, then draft tubes 2
                ' to 4. This is the same order SetTextBoxBGColorToDefault uses.
                .TB411dtidtop1.Text = ""
                .TB421dtidbottom1.Text = ""
                .TB431dtoffbottom1.Text = ""
                .TB441dtheight1.Text = ""
                .TB451dtthickness1.Text = ""

                .TB480statoroffbottom.Text = ""
                .TB481statorheight.Text = ""

                .TB412dtidtop2.Text = ""
                .TB422dtidbottom2.Text = ""
                .TB432dtoffbottom2.Text = ""
                .TB442dtheight2.Text = ""
                .TB452dtthickness2.Text = ""

                .TB413dtidtop3.Text = ""
                .TB423dtidbottom3.Text = ""
                .TB433dtoffbottom3.Text = ""
                .TB443dtheight3.Text = ""
                .TB453dtthickness3.Text = ""

                .TB414dtidtop4.Text = ""
                .TB424dtidbottom4.Text = ""
                .TB434dtoffbottom4.Text = ""
                .TB444dtheight4.Text = ""
                ' Drive 1's style, name and motor rating are blanked here among the draft tube 4
                ' fields. Their place in the block only matters if an earlier control throws,
                ' since one Try covers everything.
                .CBDriveStyle1.Text = ""
                .TBDriveName1.Text = ""
                .CB059motorkw1.Text = ""
                .TB454dtthickness4.Text = ""

                ' Drive 1's remaining fields. Drives 2 to 4 put style, name and motor rating at
                ' the head of their own groups instead.
                .TB508maximumload1.Text = ""
                .TB062revspeed1.Text = ""
                .TBdriveMtngHeight1.Text = ""
                .TbShaftdiameter1.Text = ""
                .TbShaftoffbottom1.Text = ""
                .TB510offcenterdistance1.Text = ""
                .TB511offcenterangle1.Text = ""

                .CBDriveStyle2.Text = ""
                .TBDriveName2.Text = ""
                .CB059motorkw2.Text = ""
                .TB508maximumload2.Text = ""
                .TB062revspeed2.Text = ""
                .TBdriveMtngHeight2.Text = ""
                .TbShaftdiameter2.Text = ""
                .TbShaftoffbottom2.Text = ""
                .TB510offcenterdistance2.Text = ""
                .TB511offcenterangle2.Text = ""

                .CBDriveStyle3.Text = ""
                .TBDriveName3.Text = ""
                .CB059motorkw3.Text = ""
                .TB508maximumload3.Text = ""
                .TB062revspeed3.Text = ""
                .TBdriveMtngHeight3.Text = ""
                .TbShaftdiameter3.Text = ""
                .TbShaftoffbottom3.Text = ""
                .TB510offcenterdistance3.Text = ""
                .TB511offcenterangle3.Text = ""

                .CBDriveStyle4.Text = ""
                .TBDriveName4.Text = ""
                .CB059motorkw4.Text = ""
                .TB508maximumload4.Text = ""
                .TB062revspeed4.Text = ""
                .TBdriveMtngHeight4.Text = ""
                .TbShaftdiameter4.Text = ""
                .TbShaftoffbottom4.Text = ""
                .TB510offcenterdistance4.Text = ""
                .TB511offcenterangle4.Text = ""


                ' Each sparger slot blanks both its combo boxes along with its text fields.
                ' SetTextBoxBGColorToDefault resets the colour of the text fields only.
                .CB31sparger1.Text = ""
                .TB239fractiongasflow1.Text = ""
                .TB231spargerd1.Text = ""
                .TB234nrholes1.Text = ""
                .TB236holediameter1.Text = ""
                .CB32spargerdirection1.Text = ""
                .TB237nrspargers1.Text = ""
                .TB237spgoffbottom1.Text = ""
                .TB238spgoffbottom1.Text = ""
                .TB45spargerodf1.Text = ""

                .CB31sparger2.Text = ""
                .TB239fractiongasflow2.Text = ""
                .TB231spargerd2.Text = ""
                .TB234nrholes2.Text = ""
                .TB236holediameter2.Text = ""
                .CB32spargerdirection2.Text = ""
                .TB237nrspargers2.Text = ""
                .TB237spgoffbottom2.Text = ""
                .TB238spgoffbottom2.Text = ""
                .TB45spargerodf2.Text = ""

                .CB31sparger3.Text = ""
                .TB239fractiongasflow3.Text = ""
                .TB231spargerd3.Text = ""
                .TB234nrholes3.Text = ""
                .TB236holediameter3.Text = ""
                .CB32spargerdirection3.Text = ""
                .TB237nrspargers3.Text = ""
                .TB237spgoffbottom3.Text = ""
                .TB238spgoffbottom3.Text = ""
                .TB45spargerodf3.Text = ""

                .CB31sparger4.Text = ""
                .TB239fractiongasflow4.Text = ""
                .TB231spargerd4.Text = ""
                .TB234nrholes4.Text = ""
                .TB236holediameter4.Text = ""
                .CB32spargerdirection4.Text = ""
                .TB237nrspargers4.Text = ""
                .TB237spgoffbottom4.Text = ""
                .TB238spgoffbottom4.Text = ""
                .TB45spargerodf4.Text = ""

                ' Result labels are emptied together with the inputs, so figures from the previous
                ' design do not stay on screen.
                .LB110mainimpeller.Text = ""
                .LB111powerdrawperc.Text = ""
                .LB112reynolds.Text = ""
                .LB114powernr.Text = ""
                .LB117description.Text = ""
                .LB122totalpower.Text = ""
                .LB123powerungassed.Text = ""
                .LB124pgpu.Text = ""
                .LB125pv.Text = ""
                .LB126pvungassed.Text = ""
                .LB127motorload.Text = ""

                ' These two get a single space, not an empty string, so a test for "" on them
                ' after a clear will not see them as empty.
                .Label271bestcaseresult.Text = " "
                .Label272worstcaseresult.Text = " "

                .LB201.Text = ""
                .LB203.Text = ""
                .LB204.Text = ""
                .LB205.Text = ""
                .LB206.Text = ""
                .LB207.Text = ""
                .LB208.Text = ""
                .Lb209.Text = ""
                .LB211.Text = ""
                .LB213.Text = ""
                .LB214.Text = ""
                .LB215.Text = ""
                .LB216.Text = ""
                .LB217.Text = ""
                .LB218.Text = ""
                .Lb219.Text = ""
                .LB221.Text = ""
                .LB223.Text = ""
                .LB224.Text = ""
                .LB225.Text = ""
                .LB226.Text = ""
                .LB227.Text = ""
                .LB228.Text = ""
                .Lb229.Text = ""
                .LB231.Text = ""
                .LB233.Text = ""
                .LB234.Text = ""
                .LB235.Text = ""
                .LB236.Text = ""
                .LB237.Text = ""
                .LB238.Text = ""
                .Lb239.Text = ""

                ' Ungassed and gassed suspension results are emptied as two parallel runs of nine
                ' labels each.
                .LB130mainimpungas.Text = ""
                .LB131nungas.Text = ""
                .LB132njsungas.Text = ""
                .LB133nnjs.Text = ""
                .LB134rpm.Text = ""
                .LB135rpmjs.Text = ""
                .LB136cloudheightz.Text = ""
                .LB137unsuspended.Text = ""
                .LB138suspended.Text = ""
                .LB140mainimpgas.Text = ""
                .LB141ngassed.Text = ""
                .LB142njsgassed.Text = ""
                .LB143nnjsgassed.Text = ""
                .LB144rpmgassed.Text = ""
                .LB145rpmjsgassed.Text = ""
                .LB146cloudzgassed.Text = ""
                .LB147unsuspgassed.Text = ""
                .LB148suspgassed.Text = ""

                ' Main impeller, flow regime, the two conditions and the two kla result labels.
                .LB152mainimpeller.Text = ""
                .LB150flowregime.Text = ""
                .LB154processfluidcond.Text = ""
                .LB155waterstandardcond.Text = ""
                .LB156klaprocess.Text = ""
                .LB157klawater.Text = ""


                ' Two runs of twelve labels. Each run lists area, coefficient and rate, with wall,
                ' bottom and coils values after each heading label.
                .LB160htarea.Text = ""
                .LB161wall.Text = ""
                .LB162bottom.Text = ""
                .LB163coils.Text = ""
                .LB164htc.Text = ""
                .LB165wall.Text = ""
                .LB166bottom.Text = ""
                .LB167coils.Text = ""
                .LB168htrate.Text = ""
                .LB169wall.Text = ""
                .LB170bottom.Text = ""
                .LB171coils.Text = ""
                .LB173htarea.Text = ""
                .LB174wall.Text = ""
                .LB175bottom.Text = ""
                .LB176coils.Text = ""
                .LB177htc.Text = ""
                .LB178wall.Text = ""
                .LB179bottom.Text = ""
                .LB180coils.Text = ""
                .LB181htrate.Text = ""
                .LB182wall.Text = ""
                .LB183bottom.Text = ""
                .LB184coils.Text = ""

                ' Mixture density, solids weight and hindered settling result labels.
                .LB261mixturedensity.Text = ""
                .LB262solidsweight.Text = ""
                .LB260hinderedsv.Text = ""

                .LB026bottomvolume2.Text = ""
                .LB029headvolume2.Text = ""
                .TB041volume.Text = ""

                .LB271wallarea.Text = ""
                .LB272bottomarea.Text = ""
                .LB273surfacearea.Text = ""

                ' DTlabelentry and DTcommententry are also reset in colour by
                ' SetTextBoxBGColorToDefault, so running both routines leaves them empty with the
                ' default background.
                .DTlabelentry.Text = ""
                .DTcommententry.Text = ""
                .TbParticleDensity.Text = ""
                .LB149GMB.Text = ""
                .LB139zwiet.Text = ""
                .LBscaleupexp.Text = ""

                ' These three fields are reached through PanelScaleUp, not AppMain, so the With
                ' target does not apply to them even though they sit inside the block.
                PanelScaleUp.TbScaleUpNewVesselDiameter.Text = ""
                PanelScaleUp.TbScaleUpNewSSD.Text = ""
                PanelScaleUp.TbScaleUpNewPressure.Text = ""
                .CbInterfacialTension.Text = ""
                .LBCorpsteinNjs.Text = ""
                .LbGassedLevelValue.Text = ""
                .TbDropletVolumePercentageValue.Text = ""
                .TbLiqFlowRate.Text = ""
                .LbResidenceTimeValue.Text = ""
                ' CBViscTempExpB is on the thermal tab, and its selection is handled by
                ' SetCbSelectionLength0Thermal. It is blanked here among the scale-up and droplet
                ' fields.
                .CBViscTempExpB.Text = ""
                .LbPmassU.Text = ""
                .LbPmassG.Text = ""

                .TbKlaA.Text = ""     ' Custom KLa a and b
                .TbKlaB.Text = ""
                .TbKlaC.Text = ""
                .LbKlaCustomValue.Text = ""
                .TbHldpF.Text = ""
                .TbHldpG.Text = ""
                .TbHldpH.Text = ""
                .LbHoldupCustom.Text = ""
                .LbMTRactual.Text = ""
                .LbMTRcustom.Text = ""
                .TbMoleFractionO2.Text = ""
                .CbHenri.Text = ""
                .TbTargetOTR.Text = ""
                .TbMinO2inLiq.Text = ""
                .TbCO2O2.Text = ""

                ' The four baffle height labels are emptied last. Any exception earlier in the
                ' block therefore leaves them showing the previous design's values.
                .LbBaffleHt1.Text = ""
                .LbBaffleHt2.Text = ""
                .LbBaffleHt3.Text = ""
                .LbBaffleHt4.Text = ""

            End With
        Catch
        End Try
    End Sub
End Module
