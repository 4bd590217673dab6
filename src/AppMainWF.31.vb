' Wires clicks on paired picture-box and radio-button controls to shared selection routines, and
' handles closing of the vessel and baffle option panels. Each option has a picture and a radio
' button. Whichever of the two is clicked, its handler passes both controls in (picture, radio
' button) order: the clicked control arrives as sender and its partner is fetched through AppMain,
' so the shared routine gets the same pair either way. Options named BM, Rbot, Rect and Left_ go
' to the bottom routines of CodePreviewBottomHeads, and TH, Right_ and Rtop options go to its
' top-head routines. The last handlers close the vessel bottom/head panels or the baffle style
' panels, and one of them also recalculates the active design.
Imports System.Windows.Forms
Imports FenviNo.AppMainCODE
Imports FenviNo.ResultsVessel
Imports FenviNo.WorldPositions
Imports Microsoft.VisualBasic.Logging

Partial Public Class AppMainWF
   Inherits Form


   ''' <summary>
   ''' Radio-button side of a pair. The button itself is sender and goes second. The matching
   ''' picture is looked up through AppMain and goes first, mirroring the picture handlers so that
   ''' BottomRBClicked always receives (picture, radio button).
   ''' </summary>
   Private Sub RbBM16_AngleRL_Click(sender As Object, e As EventArgs) Handles RbBM16_AngleRL.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbBM16_AngleRL, sender) ' Pb, Rb
   End Sub

   ''' <summary>
   ''' Picture side of a pair. The clicked picture is sender and goes first, and its partner radio
   ''' button goes second. Each handler names the other control of its pair directly, so renaming or
   ''' removing a control means editing both handlers of that pair.
   ''' </summary>
   Private Sub PbBM17_AngleBF_Click(sender As Object, e As EventArgs) Handles PbBM17_AngleBF.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbBM17_AngleBF) ' Pb, Rb
   End Sub

   Private Sub RbBM17_AngleBF_Click(sender As Object, e As EventArgs) Handles RbBM17_AngleBF.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbBM17_AngleBF, sender) ' Pb, Rb
   End Sub

   Private Sub PbBM18_AngleFB_Click(sender As Object, e As EventArgs) Handles PbBM18_AngleFB.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbBM18_AngleFB) ' Pb, Rb
   End Sub

   Private Sub RbBM18_AngleFB_Click(sender As Object, e As EventArgs) Handles RbBM18_AngleFB.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbBM18_AngleFB, sender) ' Pb, Rb
   End Sub

   ''' <summary>
   ''' The round-corner and fillet options go through the same bottom routines as the angled
   ''' options. The only thing that tells one option from another at the call is the pair of
   ''' controls passed in.
   ''' </summary>
   Private Sub PbBMRoundCorners_Click(sender As Object, e As EventArgs) Handles PbBMRoundCorners.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbBMRoundCorners) ' Pb, Rb
   End Sub

   Private Sub RbBMRoundCorners_Click(sender As Object, e As EventArgs) Handles RbBMRoundCorners.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbBMRoundCorners, sender) ' Pb, Rb
   End Sub

   Private Sub PbBMCornerFillets_Click(sender As Object, e As EventArgs) Handles PbBMCornerFillets.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbBMCornerFillets) ' Pb, Rb
   End Sub

   Private Sub RbBMCornerFillets_Click(sender As Object, e As EventArgs) Handles RbBMCornerFillets.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbBMCornerFillets, sender) ' Pb, Rb
   End Sub

   ''' <summary>
   ''' Only the control pair differs from the neighbouring bottom handlers; the call and its
   ''' argument order are the same.
   ''' </summary>
   Private Sub PbRbotSemiCylinder_Click(sender As Object, e As EventArgs) Handles PbRbotSemiCylinder.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbRbotSemiCylinder) ' Pb, Rb
   End Sub

   Private Sub RbRbotSemiCylinder_Click(sender As Object, e As EventArgs) Handles RbRbotSemiCylinder.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbRbotSemiCylinder, sender) ' Pb, Rb
   End Sub

   ''' <summary>
   ''' Left_ options call the bottom routines, not the top-head ones, so a new Left_ option wired
   ''' the same way will behave like its neighbours. Wiring it to the top-head routines would hand
   ''' it to the other group's logic.
   ''' </summary>
   Private Sub PbLeft_01Flat_Click(sender As Object, e As EventArgs) Handles PbLeft_01Flat.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbLeft_01Flat) ' Pb, Rb
   End Sub

   Private Sub RbLeft_01Flat_Click(sender As Object, e As EventArgs) Handles RbLeft_01Flat.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbLeft_01Flat, sender) ' Pb, Rb
   End Sub

   Private Sub PbLeft_02ASME_Click(sender As Object, e As EventArgs) Handles PbLeft_02ASME.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbLeft_02ASME) ' Pb, Rb
   End Sub

   Private Sub RbLeft_02ASME_Click(sender As Object, e As EventArgs) Handles RbLeft_02ASME.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbLeft_02ASME, sender) ' Pb, Rb
   End Sub

   Private Sub PbLeft_04Dish_Click(sender As Object, e As EventArgs) Handles PbLeft_04Dish.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbLeft_04Dish) ' Pb, Rb
   End Sub

   Private Sub RbLeft_04Dish_Click(sender As Object, e As EventArgs) Handles RbLeft_04Dish.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbLeft_04Dish, sender) ' Pb, Rb
   End Sub

   Private Sub PbLeft_05Elliptical_Click(sender As Object, e As EventArgs) Handles PbLeft_05Elliptical.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbLeft_05Elliptical) ' Pb, Rb
   End Sub

   Private Sub RbLeft_05Elliptical_Click(sender As Object, e As EventArgs) Handles RbLeft_05Elliptical.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbLeft_05Elliptical, sender) ' Pb, Rb
   End Sub

   Private Sub PbLeft_06Hemi_Click(sender As Object, e As EventArgs) Handles PbLeft_06Hemi.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbLeft_06Hemi) ' Pb, Rb
   End Sub

   Private Sub RbLeft_06Hemi_Click(sender As Object, e As EventArgs) Handles RbLeft_06Hemi.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbLeft_06Hemi, sender) ' Pb, Rb
   End Sub

   ''' <summary>
   ''' Rbot options also use the bottom routines, in the same (picture, radio button) order as the
   ''' BM group above.
   ''' </summary>
   Private Sub PbRbot_01Flat_Click(sender As Object, e As EventArgs) Handles PbRbot_01Flat.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbRbot_01Flat) ' Pb, Rb
   End Sub

   Private Sub RbRbot_01Flat_Click(sender As Object, e As EventArgs) Handles RbRbot_01Flat.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbRbot_01Flat, sender) ' Pb, Rb
   End Sub

   Private Sub PbRbot_15AngledLR_Click(sender As Object, e As EventArgs) Handles PbRbot_15AngledLR.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbRbot_15AngledLR) ' Pb, Rb
   End Sub

   Private Sub RbRbot_15AngledLR_Click(sender As Object, e As EventArgs) Handles RbRbot_15AngledLR.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbRbot_15AngledLR, sender) ' Pb, Rb
   End Sub

   Private Sub PbRbot_16AngledRL_Click(sender As Object, e As EventArgs) Handles PbRbot_16AngledRL.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbRbot_16AngledRL) ' Pb, Rb
   End Sub

   Private Sub RbRbot_16AngledRL_Click(sender As Object, e As EventArgs) Handles RbRbot_16AngledRL.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbRbot_16AngledRL, sender) ' Pb, Rb
   End Sub

   Private Sub PbRbot_17AngledBF_Click(sender As Object, e As EventArgs) Handles PbRbot_17AngledBF.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbRbot_17AngledBF) ' Pb, Rb
   End Sub

   Private Sub RbRbot_17AngledBF_Click(sender As Object, e As EventArgs) Handles RbRbot_17AngledBF.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbRbot_17AngledBF, sender) ' Pb, Rb
   End Sub

   Private Sub PbRbot_18AngledFB_Click(sender As Object, e As EventArgs) Handles PbRbot_18AngledFB.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbRbot_18AngledFB) ' Pb, Rb
   End Sub

   Private Sub RbRbot_18AngledFB_Click(sender As Object, e As EventArgs) Handles RbRbot_18AngledFB.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbRbot_18AngledFB, sender) ' Pb, Rb
   End Sub


   ''' <summary>
   ''' The two Rect options share the bottom routines as well. Unlike the other bottom handlers,
   ''' each Rect pair is its own small group.
   ''' </summary>
   Private Sub PbRectRoundCorners_Click(sender As Object, e As EventArgs) Handles PbRectRoundCorners.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbRectRoundCorners) ' Pb, Rb
   End Sub

   Private Sub RbRectRoundCorners_Click(sender As Object, e As EventArgs) Handles RbRectRoundCorners.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbRectRoundCorners, sender) ' Pb, Rb
   End Sub

   Private Sub PbRectCornerFillets_Click(sender As Object, e As EventArgs) Handles PbRectCornerFillets.Click
      CodePreviewBottomHeads.BottomPictureClicked(sender, AppMain.RbRectCornerFillets) ' Pb, Rb
   End Sub

   Private Sub RbRectCornerFillets_Click(sender As Object, e As EventArgs) Handles RbRectCornerFillets.Click
      CodePreviewBottomHeads.BottomRBClicked(AppMain.PbRectCornerFillets, sender) ' Pb, Rb
   End Sub


   ''' <summary>
   ''' From here on, handlers call TopHeadPictureClicked and TopHeadRBClicked. They keep the same
   ''' (picture, radio button) argument order even though these calls carry no trailing order
   ''' comment.
   ''' </summary>
   Private Sub PbTH00_Open_Click(sender As Object, e As EventArgs) Handles PbTH00_Open.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH00_Open)
   End Sub

   ''' <summary>
   ''' The Open choice is wired exactly like the shaped heads, so the top-head routine receives it
   ''' as an ordinary selection rather than a special case.
   ''' </summary>
   Private Sub RbTH00_Open_Click(sender As Object, e As EventArgs) Handles RbTH00_Open.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH00_Open, sender)
   End Sub

   Private Sub PbTH01_Flat_Click(sender As Object, e As EventArgs) Handles PbTH01_Flat.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH01_Flat)
   End Sub

   Private Sub RbTH01_Flat_Click(sender As Object, e As EventArgs) Handles RbTH01_Flat.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH01_Flat, sender)
   End Sub

   Private Sub PbTH02_ASME_Click(sender As Object, e As EventArgs) Handles PbTH02_ASME.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH02_ASME)
   End Sub

   Private Sub RbTH02_ASME_Click(sender As Object, e As EventArgs) Handles RbTH02_ASME.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH02_ASME, sender)
   End Sub

   Private Sub PbTH03_Conical_Click(sender As Object, e As EventArgs) Handles PbTH03_Conical.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH03_Conical)
   End Sub

   Private Sub RbTH03_Conical_Click(sender As Object, e As EventArgs) Handles RbTH03_Conical.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH03_Conical, sender)
   End Sub

   Private Sub PbTH04_Dish_Click(sender As Object, e As EventArgs) Handles PbTH04_Dish.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH04_Dish)
   End Sub

   Private Sub RbTH04_Dish_Click(sender As Object, e As EventArgs) Handles RbTH04_Dish.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH04_Dish, sender)
   End Sub

   Private Sub PbTH05_Elliptical_Click(sender As Object, e As EventArgs) Handles PbTH05_Elliptical.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH05_Elliptical)
   End Sub

   Private Sub RbTH05_Elliptical_Click(sender As Object, e As EventArgs) Handles RbTH05_Elliptical.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH05_Elliptical, sender)
   End Sub

   Private Sub PbTH06_Hemi_Click(sender As Object, e As EventArgs) Handles PbTH06_Hemi.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH06_Hemi)
   End Sub

   Private Sub RbTH06_Hemi_Click(sender As Object, e As EventArgs) Handles RbTH06_Hemi.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH06_Hemi, sender)
   End Sub

   Private Sub PbTH07_ASME6_Click(sender As Object, e As EventArgs) Handles PbTH07_ASME6.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH07_ASME6)
   End Sub

   Private Sub RbTH07_ASME6_Click(sender As Object, e As EventArgs) Handles RbTH07_ASME6.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH07_ASME6, sender)
   End Sub

   Private Sub PbTH08_ASME10_Click(sender As Object, e As EventArgs) Handles PbTH08_ASME10.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH08_ASME10)
   End Sub

   Private Sub RbTH08_ASME10_Click(sender As Object, e As EventArgs) Handles RbTH08_ASME10.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH08_ASME10, sender)
   End Sub

   Private Sub PbTH09_ASME8010_Click(sender As Object, e As EventArgs) Handles PbTH09_ASME8010.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH09_ASME8010)
   End Sub

   Private Sub RbTH09_ASME8010_Click(sender As Object, e As EventArgs) Handles RbTH09_ASME8010.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH09_ASME8010, sender)
   End Sub

   Private Sub PbTH10_ASME806_Click(sender As Object, e As EventArgs) Handles PbTH10_ASME806.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH10_ASME806)
   End Sub

   Private Sub RbTH10_ASME806_Click(sender As Object, e As EventArgs) Handles RbTH10_ASME806.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH10_ASME806, sender)
   End Sub

   Private Sub PbTH11_DIN28011_Click(sender As Object, e As EventArgs) Handles PbTH11_DIN28011.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH11_DIN28011)
   End Sub

   Private Sub RbTH11_DIN28011_Click(sender As Object, e As EventArgs) Handles RbTH11_DIN28011.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH11_DIN28011, sender)
   End Sub

   Private Sub PbTH12_DIN28013_Click(sender As Object, e As EventArgs) Handles PbTH12_DIN28013.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH12_DIN28013)
   End Sub

   Private Sub RbTH12_DIN28013_Click(sender As Object, e As EventArgs) Handles RbTH12_DIN28013.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH12_DIN28013, sender)
   End Sub

   Private Sub PbTH13_Elliptical191_Click(sender As Object, e As EventArgs) Handles PbTH13_Elliptical191.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH13_Elliptical191)
   End Sub

   Private Sub RbTH13_Elliptical191_Click(sender As Object, e As EventArgs) Handles RbTH13_Elliptical191.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH13_Elliptical191, sender)
   End Sub

   ''' <summary>
   ''' This pair shares the TH13 prefix with the pair above but uses different controls. Each of the
   ''' two has its own picture and radio button, and selecting one is handled independently of the
   ''' other.
   ''' </summary>
   Private Sub PbTH13_Elliptical21_Click(sender As Object, e As EventArgs) Handles PbTH13_Elliptical21.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbTH13_Elliptical21)
   End Sub

   Private Sub RbTH13_Elliptical21_Click(sender As Object, e As EventArgs) Handles RbTH13_Elliptical21.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbTH13_Elliptical21, sender)
   End Sub

   ''' <summary>
   ''' Right_ options go to the top-head routines, the counterpart of Left_ options going to the
   ''' bottom routines.
   ''' </summary>
   Private Sub PbRight_01Flat_Click(sender As Object, e As EventArgs) Handles PbRight_01Flat.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbRight_01Flat)
   End Sub

   Private Sub RbRight_01Flat_Click(sender As Object, e As EventArgs) Handles RbRight_01Flat.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbRight_01Flat, sender)
   End Sub

   Private Sub PbRight_02ASME_Click(sender As Object, e As EventArgs) Handles PbRight_02ASME.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbRight_02ASME)
   End Sub

   Private Sub RbRight_02ASME_Click(sender As Object, e As EventArgs) Handles RbRight_02ASME.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbRight_02ASME, sender)
   End Sub

   Private Sub PbRight_04Dish_Click(sender As Object, e As EventArgs) Handles PbRight_04Dish.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbRight_04Dish)
   End Sub

   Private Sub RbRight_04Dish_Click(sender As Object, e As EventArgs) Handles RbRight_04Dish.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbRight_04Dish, sender)
   End Sub

   Private Sub PbRight_05Elliptical_Click(sender As Object, e As EventArgs) Handles PbRight_05Elliptical.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbRight_05Elliptical)
   End Sub

   Private Sub RbRight_05Elliptical_Click(sender As Object, e As EventArgs) Handles RbRight_05Elliptical.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbRight_05Elliptical, sender)
   End Sub


   Private Sub PbRight_06Hemi_Click(sender As Object, e As EventArgs) Handles PbRight_06Hemi.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbRight_06Hemi)
   End Sub

   Private Sub RbRight_06Hemi_Click(sender As Object, e As EventArgs) Handles RbRight_06Hemi.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbRight_06Hemi, sender)
   End Sub

   ''' <summary>
   ''' Rtop options also use the top-head routines and include an Open choice, wired the same way as
   ''' TH00.
   ''' </summary>
   Private Sub PbRtop_00Open_Click(sender As Object, e As EventArgs) Handles PbRtop_00Open.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbRtop_00Open)
   End Sub

   Private Sub RbRtop_00Open_Click(sender As Object, e As EventArgs) Handles RbRtop_00Open.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbRtop_00Open, sender)
   End Sub

   Private Sub PbRtop_01Flat_Click(sender As Object, e As EventArgs) Handles PbRtop_01Flat.Click
      CodePreviewBottomHeads.TopHeadPictureClicked(sender, AppMain.RbRtop_01Flat)
   End Sub

   Private Sub RbRtop_01Flat_Click(sender As Object, e As EventArgs) Handles RbRtop_01Flat.Click
      CodePreviewBottomHeads.TopHeadRBClicked(AppMain.PbRtop_01Flat, sender)
   End Sub


   ' ==========================================================
   ' ==========================================================
   ' ==========================================================
   ' ==========================================================
   ' T A B    V E S S E L

   Private Sub TabVessel_Click(sender As Object, e As EventArgs) Handles TabVessel.Click
      ' SendKeys.Send queues a Tab keystroke for the active application and does not wait for it.
      ' The resulting focus move is therefore processed after this handler returns, which is after
      ' the next line has closed the panels.
      SendKeys.Send("{TAB}")
      CodePreviewBottomHeads.CloseVesselBottomAndHeadPanels(True)
   End Sub


   Private Sub PbX_VesselClosePanels_Click(sender As Object, e As EventArgs) Handles PbX_VesselClosePanels.Click
      ' Visibility is read before the close call. The focus decision then reflects what was
      ' showing when the user clicked, not whatever state the close routine leaves behind.
      Dim mustSetFocusToThicknessBox = GrbVesselStyle.Visible
      CodePreviewBottomHeads.CloseVesselBottomAndHeadPanels(True)
      ' When the style group was not visible at click time, focus is left wherever it already is.
      If mustSetFocusToThicknessBox Then TB011vesseldiameter.Focus()
   End Sub


   Private Sub PbX_VesselClosePanels_gotfocus(sender As Object, e As EventArgs) Handles PbX_VesselClosePanels.GotFocus
      ' GotFocus fires whenever this control receives focus, including by keyboard navigation, so
      ' reaching it closes the panels without a click. Unlike the Click handler, this path then
      ' passes DsgnActive to DesignList for recalculation. Closing comes first, so the calculation
      ' runs with the panels already closed. If both events fire for a single action, the close
      ' routine runs twice and has to tolerate panels that are already closed.
      CodePreviewBottomHeads.CloseVesselBottomAndHeadPanels(True)
      ' We want to calculate the current design--------------------------------------------
      DesignList.CalculateAndLVupdateDontUpdateImpellerForm(DsgnActive)

   End Sub

   ''' <summary>
   ''' Baffle counterpart of the vessel close control. The called routine both closes the style
   ''' panels and moves focus, so this handler holds no focus logic of its own.
   ''' </summary>
   Private Sub PbXcloseBafflePanels_Click(sender As Object, e As EventArgs) Handles PbXcloseBafflePanels.Click
      CodePreviewBaffles.CloseBaffleStylePanelsAndSetFocusToNrBaffles(True)
   End Sub

   ''' <summary>
   ''' Runs the same close call when the control gains focus, so arriving by keyboard also closes
   ''' the baffle panels. Unlike the vessel close control, this focus path does not recalculate the
   ''' design.
   ''' </summary>
   Private Sub PbXcloseBafflePanels_gotfocus(sender As Object, e As EventArgs) Handles PbXcloseBafflePanels.GotFocus
      CodePreviewBaffles.CloseBaffleStylePanelsAndSetFocusToNrBaffles(True)
   End Sub

   ''' <summary>
   ''' Clicking the baffle tab closes the style panels as well. This matches the vessel tab, except
   ''' that it sends no Tab keystroke first.
   ''' </summary>
   Private Sub TabBaffles2_Click(sender As Object, e As EventArgs) Handles TabBaffles2.Click
      CodePreviewBaffles.CloseBaffleStylePanelsAndSetFocusToNrBaffles(True)
   End Sub


   ''' <summary>
   ''' The None option has no picture partner, so Nothing fills the second slot. The order also
   ''' differs from the vessel handlers: the radio button goes first here, and BaffleRBClicked must
   ''' accept Nothing for its second argument.
   ''' </summary>
   Private Sub RbBfNone_Click(sender As Object, e As EventArgs) Handles RbBfNone.Click
      ' Any other baffle option added later has to keep this (radio button, picture) order for
      ' BaffleRBClicked. Copying the (picture, radio button) order used by the vessel handlers
      ' would swap the two arguments.
      CodePreviewBaffles.BaffleRBClicked(sender, Nothing)
   End Sub


End Class
