' Hands one scale factor to ObjectScaleAndRelocate for each group box on AppMain, so a single call
' applies the same scaling step to the whole set of group-box containers. The method keeps no
' state of its own and touches only the AppMain controls it names.
Partial Module InterfaceScaleDisplay

#Region " GroupBoxes "
    ''' <summary>
    ''' fScale is passed unchanged to every call: this method neither checks nor adjusts it, so a
    ''' zero or negative factor reaches ObjectScaleAndRelocate exactly as given. A group box added
    ''' to AppMain is left out of this pass unless a line for it is added below.
    ''' </summary>
    Public Sub ScaleAndRelocateGroupBoxes(ByVal fScale As Double)

        ' Every call gets the same factor, so all listed group boxes share one ratio; for example,
        ' 1.25 is handed to each of them alike, and they are processed one after another in the
        ' order written.
        ObjectScaleAndRelocate(AppMain.GbAdditionalNjsMethods, fScale)
        ObjectScaleAndRelocate(AppMain.GbBlendTime, fScale)
        ObjectScaleAndRelocate(AppMain.GbCharacteristicDiameters, fScale)
        ObjectScaleAndRelocate(AppMain.GBdrives, fScale)
        ObjectScaleAndRelocate(AppMain.GbGasDispersion, fScale)
        ObjectScaleAndRelocate(AppMain.GbImpellerHeader, fScale)
        ObjectScaleAndRelocate(AppMain.Gbimpellers, fScale)
        ObjectScaleAndRelocate(AppMain.GbLoadsDrive, fScale)
        ObjectScaleAndRelocate(AppMain.GbLoadsShaft, fScale)
        ObjectScaleAndRelocate(AppMain.GbSieveAnalysis, fScale)
        ObjectScaleAndRelocate(AppMain.GbSizeRanges, fScale)
        ObjectScaleAndRelocate(AppMain.GbSolidsSuspension, fScale)
        ObjectScaleAndRelocate(AppMain.GBwettedparts, fScale)
        ObjectScaleAndRelocate(AppMain.GrbBaffleGeometry, fScale)
        ObjectScaleAndRelocate(AppMain.GrbBaffleStyles, fScale)
        ObjectScaleAndRelocate(AppMain.GrbBottomsRectangular, fScale)
        ObjectScaleAndRelocate(AppMain.GrbBottomStyles, fScale)
        ObjectScaleAndRelocate(AppMain.GrbCustomCorrelations, fScale)
        ObjectScaleAndRelocate(AppMain.GrbGasDispersonInputs, fScale)
        ObjectScaleAndRelocate(AppMain.GrbGasFlowRate, fScale)
        ObjectScaleAndRelocate(AppMain.GrbHeadsRectangular, fScale)
        ObjectScaleAndRelocate(AppMain.GrbHTInternals, fScale)
        ObjectScaleAndRelocate(AppMain.GrbHtrAreas, fScale)
        ObjectScaleAndRelocate(AppMain.GrbHtrResult, fScale)
        ObjectScaleAndRelocate(AppMain.GrbHTsystem, fScale)
        ObjectScaleAndRelocate(AppMain.GrbSpargerGeometry, fScale)
        ObjectScaleAndRelocate(AppMain.GrbSpargerStyles, fScale)
        ObjectScaleAndRelocate(AppMain.GrbTankHeadsLeft, fScale)
        ObjectScaleAndRelocate(AppMain.GrbTankHeadsRight, fScale)
        ObjectScaleAndRelocate(AppMain.GrbThermalFlowRates, fScale)
        ObjectScaleAndRelocate(AppMain.GrbThermalPrimaryLiquid, fScale)
        ObjectScaleAndRelocate(AppMain.GrbThermalProcess, fScale)
        ObjectScaleAndRelocate(AppMain.GrbTlpHTjackets, fScale)
        ObjectScaleAndRelocate(AppMain.GrbTopHeadStyles, fScale)
        ObjectScaleAndRelocate(AppMain.GrbVesselStyle, fScale)
        ObjectScaleAndRelocate(AppMain.GrbStages, fScale)
        ObjectScaleAndRelocate(AppMain.GrbDraftTube, fScale)
        ObjectScaleAndRelocate(AppMain.GrbCompressor, fScale)
        ObjectScaleAndRelocate(AppMain.GrbReactionTimes, fScale)

        ' The explicit Return ends the Sub just as reaching End Sub would.
        Return
    End Sub

#End Region

End Module
