' Resizes and moves the combo boxes and three data grids of the AppMain form by one common factor.
' Both subs pass each control, one at a time, to ObjectScaleAndRelocate with the caller's fScale.
' Apart from the form's controls, that factor is the only state the subs use.
' ScaleAndRelocateDataGridViews adds one step per grid: after a grid has been passed through
' ObjectScaleAndRelocate, the column-width routine for that grid is called. Neither sub checks
' fScale, so zero or negative values are passed on unchanged, and neither returns a value.
Imports FenviNo.AppMainCODE

Partial Module InterfaceScaleDisplay


    ''' <summary>
    ''' Passes each listed combo box of AppMain to ObjectScaleAndRelocate with the same fScale. This
    ''' sub never handles a combo box that is not named in the list, so a box newly added to the
    ''' form needs its own line here to be scaled with the others. No call in this list reads
    ''' anything an earlier call produced, and fScale never changes between calls.
    ''' </summary>
    Public Sub ScaleAndRelocateComboBoxes(fScale As Double)

        ' comboboxes on tab Dimensions, all scaled
        ObjectScaleAndRelocate(AppMain.CbCalcWallJacketHTres, fScale)
        ' The headings only help the reader: each entry, whatever heading it sits under, gets the
        ' identical call with the unchanged fScale.
        ObjectScaleAndRelocate(AppMain.CbCalcBottomJacketHTres, fScale)
        ObjectScaleAndRelocate(AppMain.CB_Style, fScale)
        ObjectScaleAndRelocate(AppMain.CB_Type, fScale)
        ObjectScaleAndRelocate(AppMain.CB001bottomstyle, fScale)
        ObjectScaleAndRelocate(AppMain.CB001industry, fScale)
        ObjectScaleAndRelocate(AppMain.CB002application, fScale)
        ObjectScaleAndRelocate(AppMain.CB002headstyle, fScale)
        ObjectScaleAndRelocate(AppMain.CB007sealing1, fScale)
        ObjectScaleAndRelocate(AppMain.CB007sealing2, fScale)
        ObjectScaleAndRelocate(AppMain.CB007sealing3, fScale)
        ObjectScaleAndRelocate(AppMain.CB007sealing4, fScale)
        ObjectScaleAndRelocate(AppMain.CB008wettedmaterial, fScale)
        ObjectScaleAndRelocate(AppMain.CB009vesselstyle, fScale)
        ObjectScaleAndRelocate(AppMain.CB010vesselmaterial, fScale)

        ' The blank line above does not start a new group, so these entries still fall under the
        ' Dimensions heading until the Internals heading below.
        ObjectScaleAndRelocate(AppMain.CB012primaryliquid, fScale)
        ObjectScaleAndRelocate(AppMain.CB013viscmodel1, fScale)
        ObjectScaleAndRelocate(AppMain.CB014safetyliquid1, fScale)
        ObjectScaleAndRelocate(AppMain.CB015secondaryliquid, fScale)
        ObjectScaleAndRelocate(AppMain.CB017safetyliquid2, fScale)
        ObjectScaleAndRelocate(AppMain.CB018processgas, fScale)
        ObjectScaleAndRelocate(AppMain.CB019gasflowunit, fScale)
        ObjectScaleAndRelocate(AppMain.CB020molecularweight, fScale)
        ObjectScaleAndRelocate(AppMain.CB021gascpcvratio, fScale)
        ObjectScaleAndRelocate(AppMain.CB022coalescence, fScale)
        ObjectScaleAndRelocate(AppMain.CB023viscmodelkla, fScale)
        ObjectScaleAndRelocate(AppMain.CB024gassafety, fScale)
        ObjectScaleAndRelocate(AppMain.CB024heatcapacity, fScale)
        ObjectScaleAndRelocate(AppMain.CB024heatconductivity, fScale)

        ' comboboxes on tab Internals, all scaled.
        ObjectScaleAndRelocate(AppMain.CB027bafflestyle1, fScale)
        ' The entries run in order of their numeric prefix, not by family. A bafflestyle box and a
        ' psd box that share a prefix (CB028, CB029, CB030) therefore sit side by side.
        ObjectScaleAndRelocate(AppMain.CB028bafflestyle2, fScale)
        ObjectScaleAndRelocate(AppMain.CB028psd01, fScale)
        ObjectScaleAndRelocate(AppMain.CB029bafflestyle3, fScale)
        ObjectScaleAndRelocate(AppMain.CB029psd02, fScale)
        ObjectScaleAndRelocate(AppMain.CB030bafflestyle4, fScale)
        ObjectScaleAndRelocate(AppMain.CB030psd03, fScale)
        ObjectScaleAndRelocate(AppMain.CB031psd04, fScale)
        ObjectScaleAndRelocate(AppMain.CB032psd05, fScale)
        ObjectScaleAndRelocate(AppMain.CB033psd06, fScale)
        ObjectScaleAndRelocate(AppMain.CB034psd07, fScale)
        ObjectScaleAndRelocate(AppMain.CB035psd08, fScale)
        ObjectScaleAndRelocate(AppMain.CB036psd09, fScale)
        ObjectScaleAndRelocate(AppMain.CB037psd10, fScale)
        ObjectScaleAndRelocate(AppMain.CB038psd11, fScale)

        ' The four impstyle boxes are numbered 1 to 4, as are the later imptype, motorkw,
        ' nrblades, pumpdir, sparger and spargerdirection families. A family is only fully handled
        ' when all four of its numbered lines are present.
        ObjectScaleAndRelocate(AppMain.CB041impstyle1, fScale)
        ObjectScaleAndRelocate(AppMain.CB042impstyle2, fScale)
        ObjectScaleAndRelocate(AppMain.CB043impstyle3, fScale)
        ObjectScaleAndRelocate(AppMain.CB044impstyle4, fScale)

        ObjectScaleAndRelocate(AppMain.CB051imptype1, fScale)
        ' CB051particledia shares the CB051 prefix with the first imptype box, which is why it
        ' sits inside the imptype run.
        ObjectScaleAndRelocate(AppMain.CB051particledia, fScale)
        ObjectScaleAndRelocate(AppMain.CB052imptype2, fScale)
        ObjectScaleAndRelocate(AppMain.CB053imptype3, fScale)
        ObjectScaleAndRelocate(AppMain.CB054imptype4, fScale)

        ' All four motorkw boxes share the CB059 prefix and differ only in the trailing digit.
        ObjectScaleAndRelocate(AppMain.CB059motorkw1, fScale)
        ObjectScaleAndRelocate(AppMain.CB059motorkw2, fScale)
        ObjectScaleAndRelocate(AppMain.CB059motorkw3, fScale)
        ObjectScaleAndRelocate(AppMain.CB059motorkw4, fScale)

        ' The nrblades boxes, by contrast, carry a distinct prefix per index (CB061 to CB064) that
        ' tracks their suffix 1 to 4.
        ObjectScaleAndRelocate(AppMain.CB061nrblades1, fScale)
        ObjectScaleAndRelocate(AppMain.CB062nrblades2, fScale)
        ObjectScaleAndRelocate(AppMain.CB063nrblades3, fScale)
        ObjectScaleAndRelocate(AppMain.CB064nrblades4, fScale)

        ObjectScaleAndRelocate(AppMain.CB071pumpdir1, fScale)
        ObjectScaleAndRelocate(AppMain.CB072pumpdir2, fScale)
        ObjectScaleAndRelocate(AppMain.CB073pumpdir3, fScale)
        ObjectScaleAndRelocate(AppMain.CB074pumpdir4, fScale)

        ' CB283PFSVcalculate has no numbered siblings in this list and gets the same single call.
        ObjectScaleAndRelocate(AppMain.CB283PFSVcalculate, fScale)

        ' The sparger and spargerdirection families each keep one prefix (CB31, CB32) for all four
        ' of their boxes.
        ObjectScaleAndRelocate(AppMain.CB31sparger1, fScale)
        ObjectScaleAndRelocate(AppMain.CB31sparger2, fScale)
        ObjectScaleAndRelocate(AppMain.CB31sparger3, fScale)
        ObjectScaleAndRelocate(AppMain.CB31sparger4, fScale)

        ObjectScaleAndRelocate(AppMain.CB32spargerdirection1, fScale)
        ObjectScaleAndRelocate(AppMain.CB32spargerdirection2, fScale)
        ObjectScaleAndRelocate(AppMain.CB32spargerdirection3, fScale)
        ObjectScaleAndRelocate(AppMain.CB32spargerdirection4, fScale)

        ' CB348particlediacalc and CB369liquidInteraction are single entries with no numbered
        ' family.
        ObjectScaleAndRelocate(AppMain.CB348particlediacalc, fScale)
        ObjectScaleAndRelocate(AppMain.CB369liquidInteraction, fScale)

        ' CB50solidmaterialname and CB80solidsafety use two-digit prefixes, unlike most entries
        ' above, but are called the same way.
        ObjectScaleAndRelocate(AppMain.CB50solidmaterialname, fScale)
        ObjectScaleAndRelocate(AppMain.CB80solidsafety, fScale)

        ' other comboboxes, all scaled
        ObjectScaleAndRelocate(AppMain.CbAddNote1, fScale)
        ' This group is sorted by name without regard to case, so CB and Cb prefixes interleave;
        ' for example, CbCmpDesign4 is followed by CBcustomerlabel.
        ObjectScaleAndRelocate(AppMain.CbAddNote2, fScale)
        ObjectScaleAndRelocate(AppMain.CbBottomConductivityk, fScale)
        ObjectScaleAndRelocate(AppMain.CbBottomFoulingRes, fScale)
        ObjectScaleAndRelocate(AppMain.CbBottomHTresistance, fScale)
        ObjectScaleAndRelocate(AppMain.CbBottomJacketType, fScale)
        ObjectScaleAndRelocate(AppMain.CbCalcTubeHTresistance, fScale)
        ObjectScaleAndRelocate(AppMain.CbCmpDesign1, fScale)
        ObjectScaleAndRelocate(AppMain.CbCmpDesign2, fScale)
        ObjectScaleAndRelocate(AppMain.CbCmpDesign3, fScale)
        ObjectScaleAndRelocate(AppMain.CbCmpDesign4, fScale)
        ObjectScaleAndRelocate(AppMain.CBcustomerlabel, fScale)
        ' The CbD value boxes run from 10 to 90 in steps of ten, nine boxes in all.
        ObjectScaleAndRelocate(AppMain.CbD10Value, fScale)
        ObjectScaleAndRelocate(AppMain.CbD20Value, fScale)
        ObjectScaleAndRelocate(AppMain.CbD30Value, fScale)
        ObjectScaleAndRelocate(AppMain.CbD40Value, fScale)
        ObjectScaleAndRelocate(AppMain.CbD50Value, fScale)
        ObjectScaleAndRelocate(AppMain.CbD60Value, fScale)
        ObjectScaleAndRelocate(AppMain.CbD70Value, fScale)
        ObjectScaleAndRelocate(AppMain.CbD80Value, fScale)
        ObjectScaleAndRelocate(AppMain.CbD90Value, fScale)
        ObjectScaleAndRelocate(AppMain.CBdesignerlabel, fScale)
        ObjectScaleAndRelocate(AppMain.CBDriveStyle1, fScale)
        ObjectScaleAndRelocate(AppMain.CBDriveStyle2, fScale)
        ObjectScaleAndRelocate(AppMain.CBDriveStyle3, fScale)
        ObjectScaleAndRelocate(AppMain.CBDriveStyle4, fScale)
        ObjectScaleAndRelocate(AppMain.CbFlange1, fScale)
        ObjectScaleAndRelocate(AppMain.CbFlange2, fScale)
        ObjectScaleAndRelocate(AppMain.CbFlange3, fScale)
        ObjectScaleAndRelocate(AppMain.CbFlange4, fScale)
        ObjectScaleAndRelocate(AppMain.CbFlangeRating1, fScale)
        ObjectScaleAndRelocate(AppMain.CbFlangeRating2, fScale)
        ObjectScaleAndRelocate(AppMain.CbFlangeRating3, fScale)
        ObjectScaleAndRelocate(AppMain.CbFlangeRating4, fScale)
        ObjectScaleAndRelocate(AppMain.CbGassedPgPu1, fScale)
        ObjectScaleAndRelocate(AppMain.CbGassedPgPu2, fScale)
        ObjectScaleAndRelocate(AppMain.CbGassedPgPu3, fScale)
        ObjectScaleAndRelocate(AppMain.CbGassedPgPu4, fScale)
        ObjectScaleAndRelocate(AppMain.CbHenri, fScale)
        ObjectScaleAndRelocate(AppMain.CBimpellerdrive1, fScale)
        ObjectScaleAndRelocate(AppMain.CBimpellerdrive2, fScale)
        ObjectScaleAndRelocate(AppMain.CBimpellerdrive3, fScale)
        ObjectScaleAndRelocate(AppMain.CBimpellerdrive4, fScale)
        ObjectScaleAndRelocate(AppMain.CbInterfacialTension, fScale)
        ObjectScaleAndRelocate(AppMain.CbInternalsType, fScale)
        ObjectScaleAndRelocate(AppMain.CBlocationlabel, fScale)
        ' The CbMd families (Color, GearboxStyle, Lubrication, MotorCover, MotorSpeed,
        ' PaintSystem, VoltageHz) are numbered 0 to 4, five boxes each, one more than the 1-to-4
        ' families above. CbMdSurfaceFinish has no index.
        ObjectScaleAndRelocate(AppMain.CbMdColor0, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdColor1, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdColor2, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdColor3, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdColor4, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdGearboxStyle0, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdGearboxStyle1, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdGearboxStyle2, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdGearboxStyle3, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdGearboxStyle4, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdLubrication0, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdLubrication1, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdLubrication2, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdLubrication3, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdLubrication4, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorCover0, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorCover1, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorCover2, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorCover3, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorCover4, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorSpeed0, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorSpeed1, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorSpeed2, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorSpeed3, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdMotorSpeed4, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdPaintSystem0, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdPaintSystem1, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdPaintSystem2, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdPaintSystem3, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdPaintSystem4, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdSurfaceFinish, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdVoltageHz0, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdVoltageHz1, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdVoltageHz2, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdVoltageHz3, fScale)
        ObjectScaleAndRelocate(AppMain.CbMdVoltageHz4, fScale)
        ObjectScaleAndRelocate(AppMain.CBmixerlabel, fScale)
        ObjectScaleAndRelocate(AppMain.CBprojectlabel, fScale)
        ObjectScaleAndRelocate(AppMain.CBrotation1, fScale)
        ObjectScaleAndRelocate(AppMain.CBrotation2, fScale)
        ObjectScaleAndRelocate(AppMain.CBrotation3, fScale)
        ObjectScaleAndRelocate(AppMain.CBrotation4, fScale)
        ObjectScaleAndRelocate(AppMain.CbRPMspeed1, fScale)
        ObjectScaleAndRelocate(AppMain.CbRPMspeed2, fScale)
        ObjectScaleAndRelocate(AppMain.CbRPMspeed3, fScale)
        ObjectScaleAndRelocate(AppMain.CbRPMspeed4, fScale)
        ObjectScaleAndRelocate(AppMain.CbSealingVesselTab, fScale)
        ObjectScaleAndRelocate(AppMain.CbServiceF1, fScale)
        ObjectScaleAndRelocate(AppMain.CbServiceF2, fScale)
        ObjectScaleAndRelocate(AppMain.CbServiceF3, fScale)
        ObjectScaleAndRelocate(AppMain.CbServiceF4, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftDesignMethod1, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftDesignMethod2, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftDesignMethod3, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftDesignMethod4, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftTorque1, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftTorque2, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftTorque3, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftTorque4, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftType1, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftType2, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftType3, fScale)
        ObjectScaleAndRelocate(AppMain.CbShaftType4, fScale)
        ' Because of the alphabetical order, CbSieveD10 follows CbSieveD1 rather than CbSieveD9.
        ' All ten sieve boxes, D1 to D10, are present.
        ObjectScaleAndRelocate(AppMain.CbSieveD1, fScale)
        ObjectScaleAndRelocate(AppMain.CbSieveD10, fScale)
        ObjectScaleAndRelocate(AppMain.CbSieveD2, fScale)
        ObjectScaleAndRelocate(AppMain.CbSieveD3, fScale)
        ObjectScaleAndRelocate(AppMain.CbSieveD4, fScale)
        ObjectScaleAndRelocate(AppMain.CbSieveD5, fScale)
        ObjectScaleAndRelocate(AppMain.CbSieveD6, fScale)
        ObjectScaleAndRelocate(AppMain.CbSieveD7, fScale)
        ObjectScaleAndRelocate(AppMain.CbSieveD8, fScale)
        ObjectScaleAndRelocate(AppMain.CbSieveD9, fScale)
        ObjectScaleAndRelocate(AppMain.CbSlurryViscosityMethod, fScale)
        ObjectScaleAndRelocate(AppMain.CbSolidsDiffCvalue, fScale)
        ObjectScaleAndRelocate(AppMain.CbSolidsDissolution, fScale)
        ObjectScaleAndRelocate(AppMain.CbSolubilityValue, fScale)
        ObjectScaleAndRelocate(AppMain.CbTubeConductivityk, fScale)
        ObjectScaleAndRelocate(AppMain.CbTubeFoulingRes, fScale)
        ObjectScaleAndRelocate(AppMain.CbTubeHTResistance, fScale)
        ObjectScaleAndRelocate(AppMain.CBvessellabel, fScale)
        ObjectScaleAndRelocate(AppMain.CBViscTempExpB, fScale)
        ObjectScaleAndRelocate(AppMain.CbWallConductivityk, fScale)
        ObjectScaleAndRelocate(AppMain.CbWallFoulingRes, fScale)
        ObjectScaleAndRelocate(AppMain.CbWallHTresistance, fScale)
        ObjectScaleAndRelocate(AppMain.CbWallJacketType, fScale)
        ObjectScaleAndRelocate(AppMain.CbWettedPartsVesselTab, fScale)
        ' ComboBox49 and ComboBox50 keep generic names and so sort last, but they get the same
        ' call as every other entry.
        ObjectScaleAndRelocate(AppMain.ComboBox49, fScale)
        ObjectScaleAndRelocate(AppMain.ComboBox50, fScale)

    End Sub


    ''' <summary>
    ''' Handles three grids one at a time: each grid is scaled through ObjectScaleAndRelocate, and
    ''' the column-width routine for that same grid is called right away. All three are not scaled
    ''' first and sized afterwards. The SetColumnWidths routines take no arguments, so fScale does
    ''' not reach them through these calls.
    ''' </summary>
    Public Sub ScaleAndRelocateDataGridViews(fScale As Double)
        ' ********************************************************************
        ' moves the controls on the interface
        ' and sets dimensions such that the table fit for all texts
        ' ********************************************************************

        '
        ' datagridview dgvCompare
        '
        ObjectScaleAndRelocate(AppMain.DGvCompare, fScale)
        ' Runs only after DGvCompare has gone through ObjectScaleAndRelocate, so the widths it
        ' sets come after this grid's scaling call and are not followed by another one in this
        ' sub.
        SetColumnWidthsCompareTable()

        '
        ' datagridview dgvDimensionless
        '
        ObjectScaleAndRelocate(AppMain.DGvDimensionless, fScale)
        ' DGvDimensionless gets the same pairing: its own width routine runs right after its own
        ' scaling call.
        SetColumnWidthsDimensionlessTable()

        '
        ' datagridview dgvPower
        '
        ObjectScaleAndRelocate(AppMain.DGvPower, fScale)
        ' DGvPower is handled last, so nothing in this sub runs after its width routine.
        SetColumnWidthsDGvPowerTable()

    End Sub

End Module
