' Applies one caller-supplied scale factor to a fixed set of controls on the main form. It passes
' each control, one call at a time, to InterfaceGeneral.ObjectScaleAndRelocate together with that
' factor. The work is split into two public subs: one for the controls grouped as buttons and one
' for those grouped as check boxes. The two share no state and neither depends on the other having
' run, so a caller that wants both groups adjusted calls each with the same factor. Each control
' reference is read from AppMainCODE.AppMain at the time of its call, and a control that has no
' line here is never passed on by this module.
Partial Module InterfaceScaleDisplay

    ''' <summary>
    ''' Passes fScale unchanged to every call below and does no range checking. A factor of zero, a
    ''' negative value or NaN therefore reaches InterfaceGeneral.ObjectScaleAndRelocate as is, and
    ''' the outcome for such values is decided there. There is no error handling, so an exception
    ''' raised for one control ends the sub: the controls before it have already been passed and
    ''' those after it are not. The sub keeps no record of which factor it applied.
    ''' </summary>
    Public Sub ScaleAndRelocateButtons(ByVal fScale As Double)

        ' Calls run strictly in listed order, top to bottom. A control is handled here only if it
        ' has its own line, so a new button placed on the form must be added to this list or this
        ' sub never passes it to InterfaceGeneral.ObjectScaleAndRelocate.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnCompUpdate, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnCopyPasteMechanical, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnDrive, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnGasFlowRightTab, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnHtrRightTab, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnHTsystemResults, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnMechanical, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnResizeHTinternals, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSetActive1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSetActive2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSetActive3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSetActive4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSolidsTabRight, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSpargerRightTab, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapBaffles12, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapBaffles23, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapBaffles34, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapDraftTube12, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapDraftTube23, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapDraftTube34, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapDrive12, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapDrive23, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapDrive34, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapSparger12, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapSparger23, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapSparger34, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapStageDividers12, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapStageDividers23, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnSwapStageDividers34, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.BtnThermalRightTab, fScale)
        ' Generic names such as Button11 and Button1Drive are used as they stand. They go through
        ' exactly the same call, with the same fScale, as the descriptively named controls above.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Button11, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Button12, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Button1Drive, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Button2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Button3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Button4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Button5, fScale)
        ' Membership in this list goes by grouping rather than by name prefix. The entries whose
        ' names begin with LB or Lb, and the SwapImp entries that follow, are passed through the
        ' same call as the Btn entries. Moving one of them to the check box sub would change only
        ' which sub reaches it, not the factor it receives.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.LB024bottomdepth, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.LB027topheaddepth, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.LB051densityliq1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.LB054densityliq2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.LbTubeSideResistance, fScale)
        ' The SwapImp entries run 12, 23, 34 and 45. That is one pairing beyond the 12/23/34
        ' sequences of the BtnSwap entries above, so the 45 pairing exists only for this family.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.SwapImp12, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.SwapImp23, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.SwapImp34, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.SwapImp45, fScale)

    End Sub
    ''' <summary>
    ''' Works the same way as ScaleAndRelocateButtons: one factor for every line, no checks on it,
    ''' no state and no error handling, so one failing call stops the remaining check boxes. Because
    ''' the two subs are independent, calling only one of them leaves the other group's controls
    ''' unpassed for that factor.
    ''' </summary>
    Public Sub ScaleAndRelocateCheckBoxes(ByVal fScale As Double)

        ' The first block uses Check names and the next uses CK plus a number. These are distinct
        ' controls even where the words overlap, such as CheckDraftTube and CK009drafttube, so
        ' each needs, and has, its own line.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CheckDraftTube, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CheckGasDispersion, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CheckGasSparger, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CheckHeatTransfer, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CheckSolidSuspension, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CheckStageDividers, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK001gasdispersion, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK002solidsuspension, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK003liquiddispersion, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK0045heattransfer, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK007stagedividers, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK009drafttube, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK011walljacket, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK012bottomjacket, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK013htinternals, fScale)
        ' Numbered sets 1 to 4 appear here and in several later blocks, with each set member
        ' listed separately. Adding a fifth set therefore means adding a line to every such block,
        ' not just this one.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK021impset1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK022impset2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK023impset3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK024impset4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK031bafflegeo1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK032bafflegeo2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK033bafflegeo3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK034bafflegeo4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK041stagedivset1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK042stagedivset2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK043stagedivset3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK044stagedivset4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK051drafttubeset1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK052drafttubeset2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK053drafttubeset3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK054drafttubeset4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CK057dtstator, fScale)
        ' These four entries share the 251 prefix and differ only in the trailing set number. Each
        ' is still a separate control reference and is scaled by its own call.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Ck251spargerset1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Ck251spargerset2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Ck251spargerset3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.Ck251spargerset4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAddBoiling, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAddChlorine, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAddFoaming, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAddImpAtLiqLevel, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAdditionalTechnicalData, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAddLargeVolumeSolids, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAddMixWhileDraining, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAddSettledSolids, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAddSolidsImpact, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAddSurfaceVortex, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAdjustNqEnabled, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAdjustPoEnabled, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAutoAdjustShaftLength1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAutoAdjustShaftLength2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAutoAdjustShaftLength3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAutoAdjustShaftLength4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkAutoPositionBaffles, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCalculateOTR, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCalculateMTR, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCustomAdjustmentsImpTab, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCustomAdjustmentsRequired, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCustomCavernAdjustment, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCustomCorrelations, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCustomDropSizeAdjustment, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCustomFilmHTCadjustment, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCustomHTrateAdjustment, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCustomNjsAdjustment, fScale)
        ' The CkD entries step from CkD10 to CkD90 in tens, and every step in between is listed,
        ' so this sub skips none of them.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkD10, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkD20, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkD30, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkD40, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkD50, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkD60, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkD70, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkD80, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkD90, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkDetailedMechanical, fScale)
        ' Drive-related check boxes come in numbered groups. The shaft auto and steady bearing
        ' entries run 1 to 4, while CKDrivesSet starts at 2, so no CKDrivesSet1 is passed here.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKdriveShaftAuto1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKdriveShaftAuto2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKdriveShaftAuto3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKdriveShaftAuto4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKDrivesSet2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKDrivesSet3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKDrivesSet4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKdriveSteadyBearing1, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKdriveSteadyBearing2, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKdriveSteadyBearing3, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKdriveSteadyBearing4, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkFillTopHeadAllowed, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkHeatTransferThermalTab, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkLockActive, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CKsecondaryLiquid, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkThermalBottom, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkThermalCoils, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkThermalWalls, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkThrmEndothermic, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkThrmExothermic, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkWaterTreatment, fScale)
        ' The last two entries sit after the alphabetical Ck run rather than within it. Their
        ' position has no effect on the factor they receive, since every line passes the same
        ' fScale.
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkCompressor, fScale)
        InterfaceGeneral.ObjectScaleAndRelocate(AppMainCODE.AppMain.CkReactions, fScale)

    End Sub

End Module
