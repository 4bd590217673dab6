' Picks the side-view impeller picture for the drawing by copying one sprite holder's
' BackgroundImage into the shared KM_Buffer.PbBuffer control, keyed on an impeller short name.
' Control enters through the single method and passes through one Select Case on that name. A few
' branches also consult the pump direction and drive style, or the vessel bottom geometry at index
' DI, to choose between two sprites. Every branch, including the fallback, assigns the buffer
' image exactly once, so the buffer's previous image is always replaced. The caller reads the
' result from the buffer, since the method returns nothing.
Partial Module CodeTabDrawing
    ''' <summary>
    ''' DI indexes the vessel data that only the sweeper branches read, through
    ''' CodeTabVessel.BottomShortName, AllDataFunctionCalls.BottomDepth and
    ''' CalcVolumesLevels.VesselEffectiveDiameter; no other branch uses it. PumpDirTekst and
    ''' DrvStyle matter only for the PAR, EPAR and UZB branches. They are compared against the
    ''' literals UP, DOWN, Top Entering and Bottom Entering, so a value equal to none of them
    ''' behaves like a non-matching combination.
    ''' </summary>
    Public Sub SelectImpellerSprite(DI As Integer, ImpShortName As String, PumpDirTekst As String, DrvStyle As String, NrxBlades As Integer)

        'Select sprite to impeller short name
        Select Case ImpShortName

            ' Select Case runs only the first Case whose list contains ImpShortName, so a name
            ' already listed in an earlier Case could never reach a later one. Aliases for one
            ' impeller sit in one list, such as the hyphenated and unhyphenated HF-N and HFN, so
            ' every spelling lands on the same sprite.
            Case "HF-N", "HFN"
                ' Each branch reads the holder control's current BackgroundImage at call time, so
                ' changing the image on a holder changes the picture for every name mapped to it.
                ' The holders are only read here; this method never modifies them.
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbHFN2bl.BackgroundImage

            ' PQHFI shares the HF-M sprite. SMTH further down reuses this same PbHFM2bl holder, so
            ' those names always render alike.
            Case "HF-M", "HFM", "PQHFI"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbHFM2bl.BackgroundImage
            Case "HF-W", "HFW"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.KMHFW2bl.BackgroundImage
            Case "HF-XW", "HFXW"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbHFXW2bl.BackgroundImage
            ' HEF borrows the PbXE32bl holder from KM_Sprites_Manufacturer_C, the same one the
            ' XE-3, XE3 and XEF case near the end uses.
            Case "HEF"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbXE32bl.BackgroundImage
            ' Every CS code in this list draws as the single PbDisperserCS1 sprite. CS44, CS55 and
            ' CS66 are not here; they sit under DSPR and get PbDisperserCS4.
            Case "HS", "CCS", "CS1", "CS2", "CS3", "CS11", "CS22", "CS33", "CS13"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbDisperserCS1.BackgroundImage
            Case "HYD"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PB_HF_Med016.BackgroundImage
            Case "A245"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbA245.BackgroundImage
            ' These A-series names reuse the HF-N sprite PbHFN2bl from KM_Sprites instead of a
            ' KM_Sprites_Manufacturer_L holder like the neighbouring A codes.
            Case "A310", "A510", "A510E12", "A510E22", "A510E32"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbHFN2bl.BackgroundImage
            Case "A312", "PQSHF"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.Wedge2D.BackgroundImage
            Case "A315", "A345"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbA3154bl.BackgroundImage
            Case "A320", "A340"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbA3152bl.BackgroundImage
            Case "A333", "CLNE"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbA333Bl3.BackgroundImage
            Case "A6000"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbA6000.BackgroundImage
            Case "A6100"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbA6100.BackgroundImage
            Case "ANCHOR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.Anchor2D.BackgroundImage
            Case "AQB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbAquaJetB.BackgroundImage
            Case "ARI", "ARI2", "ARI-2"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRaglessCurved.BackgroundImage
            Case "AUGER"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.Auger2D.BackgroundImage
            Case "BART"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbDisperserBar.BackgroundImage
            Case "BNA"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbBananaSide.BackgroundImage
            Case "BDT", "BT-6", "BT6", "BAKKER"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbBT6.BackgroundImage
            Case "BRU"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.BrumaginSideView.BackgroundImage
            Case "CBGL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbGLCBT2bl.BackgroundImage
            ' Names ending in _P take their images from Sprites_Manufacturer_G. The bare CBT just
            ' below uses the KM_Sprites PbCBT holder, and because the strings differ, CBT_P never
            ' falls into the CBT branch.
            Case "CBR_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbCBRside.BackgroundImage
            Case "CBT_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbCBTside.BackgroundImage
            Case "CBT"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbCBT.BackgroundImage
            Case "CBMF"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbCBFMsideview.BackgroundImage
            ' CD-6 and its aliases share PbSmith with R130 further down, and MDT shares
            ' PbMiddleton with R135, so each of those pairs always renders identically.
            Case "CD-6", "CD6", "SDT", "SMITH", "MC6"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbSmith.BackgroundImage
            Case "CNTR1", "A620", "A-620"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbCounterFlow1.BackgroundImage
            Case "CNTR2", "IMIG", "INTERMIG"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbCounterFlow2.BackgroundImage
            Case "COLL", "CMILL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbColloidMill.BackgroundImage
            Case "COMJ", "COMBI", "RVRS"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoCombiSideView.BackgroundImage
            Case "CONE"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Vessels.ConeInducer2D.BackgroundImage
            Case "COW"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbDisperserCowles.BackgroundImage
            Case "EXTR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbExtractorSide.BackgroundImage
            Case "EXTS"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbExtractorSlicerSide.BackgroundImage
            Case "SLCR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbSlicerSide.BackgroundImage
            Case "COW-W"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbDisperserCoarse.BackgroundImage
            Case "CUP"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.CupBladeSideView.BackgroundImage
            Case "DDFR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.KmFrame2.BackgroundImage
            Case "DISS"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.DissolverSideView.BackgroundImage
            Case "DSPR", "CS44", "CS55", "CS66"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbDisperserCS4.BackgroundImage
            Case "DTGL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbGlDiskFlat.BackgroundImage
            Case "EAR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSegment.BackgroundImage
            Case "EPAL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoEpalSide.BackgroundImage
            Case "EPR", "VRTC"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoEpoxRSide.BackgroundImage
            ' FDT and FOAM share PbFoamBreaker, while RAKE, SLNGC and SLNGS just after each have
            ' their own KM_Sprites_MiscImpellers holder.
            Case "FDT", "FOAM"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbFoamBreaker.BackgroundImage
            Case "RAKE"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbFoamRakerSide.BackgroundImage
            Case "SLNGC"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSlingerCurvedSide.BackgroundImage
            Case "SLNGS"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSlingerStraightSide.BackgroundImage
            Case "FFFD2"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbFusionFD2.BackgroundImage
            Case "FRAME", "FRM"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.KmFrame1.BackgroundImage
            Case "GASJ"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbAirInducer.BackgroundImage
            Case "GATE"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.GateSideView.BackgroundImage
            Case "GF"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbGasfoil.BackgroundImage
            Case "GF2BL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.GasFoil2Blades.BackgroundImage
            Case "GLDCB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbKmGLDiskConcave.BackgroundImage
            Case "GST_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbGSTside.BackgroundImage
            Case "GLPBT"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbGLPBT2blOnArms.BackgroundImage
            Case "HE-3", "HE3", "FPF33"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbHE32bl.BackgroundImage

            ' HELICAL, HELIX and HEL all resolve to the HelixDoubleH1_0 holder in
            ' KM_Sprites_Viscous.
            Case "HELICAL", "HELIX", "HEL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.HelixDoubleH1_0.BackgroundImage
            Case "HFGL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbGLHF4bl.BackgroundImage
            Case "TBF_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbTBFside.BackgroundImage
            Case "TBX_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbTBXside.BackgroundImage
            Case "IPRP"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoIsopropSide.BackgroundImage
            Case "ISOB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoIsojetBSideView.BackgroundImage
            Case "ISOJ"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.IsoJetSide.BackgroundImage
            Case "JF-3", "JF3"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbHFrolled40deg.BackgroundImage
            Case "JT-2", "JT2"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbJT2.BackgroundImage
            Case "LB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.LongBladeSideWide.BackgroundImage
            Case "LTB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_S.SumitomoLtBlendSide.BackgroundImage
            Case "LVB", "LV-B"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_S.PBLvBlend.BackgroundImage
            Case "MAXBLEND", "SMB", "MXB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_S.KmMaxBlend1.BackgroundImage
            Case "MBI", "MGA"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMagneticTall.BackgroundImage
            Case "MGR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMagRadial4Bl.BackgroundImage

            Case "MDT", "MIDDLETON"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMiddleton.BackgroundImage

            ' The HF-MX codes are split by suffix across two KM_Sprites_Manufacturer_C holders:
            ' HF-MXT joins MF and MFT on PbMaxfloT2bl, while HF-MXSE, HF-MXW and HF-MXY join MFW
            ' on PbMaxfloW2bl.
            Case "MF", "MFT", "HF-MXT"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbMaxfloT2bl.BackgroundImage
            Case "MFW", "MFY", "WSE-3", "WSE3", "HF-MXSE", "HF-MXW", "HF-MXY"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbMaxfloW2bl.BackgroundImage
            Case "MIG"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMig.BackgroundImage
            ' MIZER and MZR reuse DissolverSideView, the same holder as DISS above.
            Case "MIZER", "MZR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.DissolverSideView.BackgroundImage
            Case "MXT_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMXTside.BackgroundImage
            Case "OPTI"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.OptifoilSideB.BackgroundImage
            Case "PAD"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbPaddleSide.BackgroundImage
            ' The ParaFlow sprite depends on the pumping sense. UP with Top Entering, or DOWN with
            ' Bottom Entering, gives PbParaFlowSide. Every other combination gives
            ' PbParaFlowSideCCW, including any drive style string other than the two literals. For
            ' example, UP with Bottom Entering selects the CCW variant.
            Case "PAR", "EPAR"
                ' VB And and Or evaluate both operands, but all four operands are plain string
                ' comparisons. The test passes only when the direction and the entry side pair up
                ' as UP/Top or DOWN/Bottom.
                If (PumpDirTekst = "UP" And DrvStyle = "Top Entering") Or (PumpDirTekst = "DOWN" And DrvStyle = "Bottom Entering") Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbParaFlowSide.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbParaFlowSideCCW.BackgroundImage
                End If
            Case "PBGL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbGLPBT2blFull.BackgroundImage
            Case "PBT_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbPBTside.BackgroundImage
            Case "PBT"
                ' PBT and PSHR both map to PbPBT2bl45deg. PBT30 and PBT60 each select their own
                ' angle-specific holder.
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbPBT2bl45deg.BackgroundImage
            Case "PBT30"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.KmPBT30.BackgroundImage
            Case "PBT60"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbPBT2bl60deg.BackgroundImage
            Case "PHJ-CSD", "CNCL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoPhasejetSide.BackgroundImage

            Case "PHJ", "PHJSTD"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.PhaseJetStraightSide.BackgroundImage
            Case "POP", "PBTOP"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PBTOpenSide.BackgroundImage
            Case "PROP"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbPropeller2bl.BackgroundImage
            Case "PSHR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbPBT2bl45deg.BackgroundImage
            Case "PSTB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PBTStabilizerSide.BackgroundImage
            Case "PUMPC"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbPumper.BackgroundImage
            Case "PUMPS"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbPumperStraight.BackgroundImage
            Case "PVISC"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoParaviscSide1.BackgroundImage
            Case "R130"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbSmith.BackgroundImage
            Case "R135"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbMiddleton.BackgroundImage

            Case "R335"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_L.PbR335.BackgroundImage

            Case "R45"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.Rushton45degSide.BackgroundImage
            Case "R60"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.Rushton60degSide.BackgroundImage
            Case "RBT", "RING"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRingMixer.BackgroundImage
            ' RCGL and RCI share PbRCIWide30. RCI-N and RCI_P are different strings, so each goes
            ' to its own holder.
            Case "RCGL", "RCI"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRCIWide30.BackgroundImage
            Case "RCI-N"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbGLRCI3bl.BackgroundImage
            Case "RCI_P"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbRCIside3blade.BackgroundImage

            ' RDT and its aliases share PbRDT. R45 and R60 above pick the Rushton45degSide and
            ' Rushton60degSide holders instead.
            Case "RDT", "D-6", "D6", "RUSHTON", "RSH690"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRDT.BackgroundImage
            Case "RFB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.RingFlatSideView.BackgroundImage
            Case "RL-3", "RL3"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbCleanline2bl.BackgroundImage
            ' The RS- names are matched one by one to distinct KM_Sprites holders. RS-MED3 and
            ' plain RS-MED share PbRSmedium, and RS-MED1 uses PbRSsolo.
            Case "RS-SLOT", "RSTAT"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRotorStator2D.BackgroundImage

            Case "RS-XW"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSXwide.BackgroundImage
            Case "RS-WM"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSW1M2.BackgroundImage
            Case "RS-WIDE"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSwider.BackgroundImage
            Case "RS-MED0"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRsMed0.BackgroundImage
            Case "RS-MED1"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSsolo.BackgroundImage

            Case "RS-MED2"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSmed2.BackgroundImage
            Case "RS-MED3", "RS-MED"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSmedium.BackgroundImage
            Case "RS-MED4"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSmed4.BackgroundImage
            Case "RS-SMALL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSsmallholes.BackgroundImage
            Case "RS-FINE"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSfine.BackgroundImage
            Case "RS-SQR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSsquare.BackgroundImage
            Case "RS-NAR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSnarrow.BackgroundImage
            Case "RS-ANGLE"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSangled.BackgroundImage
            Case "RS-VS"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSvshape.BackgroundImage
            Case "RS-AXIAL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRSaxial.BackgroundImage
            Case "SRFB", "RVB", "FULLD"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_S.SumitomoRfBlendSide.BackgroundImage
            ' SB1L and SB1R are told apart only by their final letter, selecting PbSingleBladeLeft
            ' and PbSingleBladeRight respectively.
            Case "SB1L"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSingleBladeLeft.BackgroundImage
            Case "SB1R"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_MiscImpellers.PbSingleBladeRight.BackgroundImage
            Case "SC-3", "SC3"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbSC3.BackgroundImage
            Case "SFL", "SBR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoSolidfoilSide.BackgroundImage
            Case "SMTH"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbHFM2bl.BackgroundImage
            Case "SPIRAL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbSpiral.BackgroundImage

            Case "STZETA"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.StelzerZeta2D.BackgroundImage
            ' These sweeper names choose the taller hub when the vessel at index DI has a bottom
            ' named Conical that is deeper than 0.1 times its effective diameter. With an
            ' effective diameter of 2.0, a depth of 0.3 gives 0.3 > 0.2, so PbSweeperHubTall is
            ' used. A depth of 0.15 fails and keeps PbSweeperHub. A bottom named anything other
            ' than Conical always gets the standard hub, whatever its depth.
            Case "SWPC", "KT3", "KT-3", "SWPV", "SWPS", "PPS390", "PP390", "AGX-PPS390", "AGX-PP390"

                ' VB And does not short-circuit, so BottomDepth and VesselEffectiveDiameter are
                ' evaluated for DI even when the bottom is not Conical. The comparison is strict:
                ' with a diameter of 2.0, a depth of exactly 0.2 still gives the standard hub.
                If CodeTabVessel.BottomShortName(DI) = "Conical" And AllDataFunctionCalls.BottomDepth(DI) > 0.1 * CalcVolumesLevels.VesselEffectiveDiameter(DI) Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbSweeperHubTall.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbSweeperHub.BackgroundImage
                End If

            ' SWPP applies the same test with a threshold of 0.2 times the effective diameter,
            ' twice that of the names above. With a diameter of 2.0 and a conical depth of 0.3,
            ' those names choose the tall hub. SWPP compares 0.3 > 0.4, which fails, so it keeps
            ' the standard hub.
            Case "SWPP"
                If CodeTabVessel.BottomShortName(DI) = "Conical" And AllDataFunctionCalls.BottomDepth(DI) > 0.2 * CalcVolumesLevels.VesselEffectiveDiameter(DI) Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbSweeperHubTall.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbSweeperHub.BackgroundImage
                End If

            Case "SWT"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbDisperserSawtooth.BackgroundImage
            Case "TKL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbTickler.BackgroundImage
            Case "TKLS"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbTicklerStraight.BackgroundImage
            Case "TRAP"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.TrapezoidalSideView.BackgroundImage
            Case "VBGL"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbGLVBT4bl.BackgroundImage
            ' VBT and SBT use PbVBTNarrow from KM_Sprites_3D, a different holder from the PBVBT2bl
            ' fallback in Case Else. An explicit VBT and an unknown name therefore do not draw the
            ' same picture.
            Case "VBT", "SBT"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_3D.PbVBTNarrow.BackgroundImage
            Case "VOB", "SBTOP"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.VBTopenSide.BackgroundImage
            Case "VPR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoViscopropSide.BackgroundImage
            Case "VRDT"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbRiet.BackgroundImage
            Case "WIJ"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_E.EkatoWingjetSide.BackgroundImage
            Case "XE-3", "XE3", "XEF"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_C.PbXE32bl.BackgroundImage
            Case "EVOLUTION"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.PbEvolution.BackgroundImage
            Case "EXCELLENT"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.PbExcellent.BackgroundImage
            Case "HURRICANE"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.PbHurricane.BackgroundImage
            Case "MASTER"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.PbMaster.BackgroundImage
            Case "PREMIUM"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_P.PbPremium.BackgroundImage
            ' The names from AE339 through AGXSWPR each have one Case and one holder in
            ' KM_Sprites_Manufacturer_A, with no aliases. Any other spelling of these codes falls
            ' through to Case Else unless another Case lists it, as the sweeper Case does for
            ' AGX-PPS390 and AGX-PP390.
            Case "AE339"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb_AGX_AE339.BackgroundImage
            Case "HY339"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb_AGX_HY339.BackgroundImage
            Case "HYM345"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb_AGX_HYM345.BackgroundImage
            Case "HYS340"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb_AGX_HYS340.BackgroundImage
            Case "HYWX445"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb_AGX_HYXW445.BackgroundImage
            Case "MXT345"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb_AGX_MXT345.BackgroundImage
            Case "WB430"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb_AGX_WB430.BackgroundImage
            Case "WB445"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.Pb_AGX_WB445.BackgroundImage

            Case "AGXSWPR"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Manufacturer_A.PbAGXsweeperSide.BackgroundImage
            ' The TT codes and the M-prefixed codes after them read from Sprites_Manufacturer_G.
            ' MCD is the exception: it reuses the KM_Sprites PbDisperserCowles holder that COW
            ' also uses.
            Case "TTA"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTASide.BackgroundImage
            Case "TTFD"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTFDSide.BackgroundImage
            Case "TTPA"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTPASide.BackgroundImage
            Case "TTS"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTSside.BackgroundImage
            Case "TTAD"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTADside.BackgroundImage
            Case "TTF"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMixelTTFside.BackgroundImage
            Case "MF3"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMFrolled40deg.BackgroundImage

            Case "MH3", "MH"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMH3side.BackgroundImage
            Case "MX3"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMX3side.BackgroundImage
            Case "MX4"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMX4side.BackgroundImage
            Case "MP4"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMP4side.BackgroundImage
            Case "MS4"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMS4side.BackgroundImage
            Case "MD6"
                KM_Buffer.PbBuffer.BackgroundImage = Sprites_Manufacturer_G.PbMD6side.BackgroundImage
            Case "MCD"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PbDisperserCowles.BackgroundImage
            ' UZB applies the same direction and entry test as PAR, but with the sprites the other
            ' way round. A matching combination gives PbUbladeCCW, and any other gives PbUblade.
            ' So UP with Top Entering draws ParaFlow in its plain form but the U-blade in its CCW
            ' form.
            Case "UZB"
                If (PumpDirTekst = "UP" And DrvStyle = "Top Entering") Or (PumpDirTekst = "DOWN" And DrvStyle = "Bottom Entering") Then
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbUbladeCCW.BackgroundImage
                Else
                    KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbUblade.BackgroundImage
                End If

            Case "ZZB"
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites_Viscous.PbZblade.BackgroundImage

            ' Any name not listed above, including an alias with different punctuation, gets the
            ' PBVBT2bl sprite. The buffer is therefore still overwritten on an unknown name and
            ' never keeps the image from a previous call.
            Case Else
                KM_Buffer.PbBuffer.BackgroundImage = KM_Sprites.PBVBT2bl.BackgroundImage
        End Select


    End Sub

End Module
