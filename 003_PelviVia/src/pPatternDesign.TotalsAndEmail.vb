' Computes the oil-volume and board-crossing totals of the current pattern and shows them in
' on-screen labels or writes the oil figures into a Syncfusion worksheet. It also handles the
' buttons that pick buffer speed and tank for each direction, and the button that saves and emails
' the pattern. Two inputs decide which totals appear. The MicPerBoard flag picks the family of
' mPattern total methods, and the mModel field picks whether tank A and tank B volumes are
' computed and which oil method wins. The selection buttons keep their current value on the button
' itself, so each dialog opens with the last choice.
Imports devEmpower.FullNameFunctions
Imports System.Drawing.Printing
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports protectSheet
Imports FarPoint.Win.Spread.Model
Imports FarPoint
Imports Syncfusion.XlsIO
Imports Syncfusion.ExcelToPDFConverter.Base
Imports Syncfusion.XlsIOLib
Imports FarPoint.Excel
Imports System.Runtime.InteropServices.Marshal


Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "PatternDesign Object"

    ''' <summary>
    ''' Writes forward, reverse and combined oil into row 5, columns 4, 8 and 12 of the sheet (D, H
    ''' and L under XlsIO's 1-based indexing). Each value is written as text with an " mL" suffix
    ''' rather than as a number, and Single.ToString applies no rounding, unlike the two-decimal
    ''' labels. For example, 12.5 forward and 7.25 reverse give "12.5 mL", "7.25 mL" and "19.75 mL".
    ''' </summary>
    Private Sub ReportOilTotals(ByVal Sheet As Syncfusion.XlsIO.IWorksheet, ByVal MicPerBoard As Integer)

        ' F, R and T are filled only in the listed-model branches, which cache each total so every
        ' total method runs once per direction.
        Dim T As Single
        Dim F As Single
        Dim R As Single

        ' Only an exact 1 selects the per-board totals; 0, 2 or any other value falls to the Else
        ' branch.
        If MicPerBoard = 1 Then
            ' Under MicPerBoard = 1 both cases write figures from the same TotalOilMicsPerBoard
            ' calls, so the model list changes only how often those calls run.
            Select Case mModel
                Case MachineFunctions.MachineAndModel.FLEXF16, MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21, MachineFunctions.MachineAndModel.FLEXF21A, MachineFunctions.MachineAndModel.FLEXF22, MachineFunctions.MachineAndModel.FLEXF22A, MachineFunctions.MachineAndModel.FLEXF16A, MachineFunctions.MachineAndModel.FLEXF22B, MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.WalkerF21, MachineFunctions.MachineAndModel.WalkerF21A, MachineFunctions.MachineAndModel.WalkerF22, MachineFunctions.MachineAndModel.WalkerF22A, MachineFunctions.MachineAndModel.WalkerF16A, MachineFunctions.MachineAndModel.WalkerF22B, MachineFunctions.MachineAndModel.FLEXF17, MachineFunctions.MachineAndModel.FLEXF23, MachineFunctions.MachineAndModel.FLEXF23A, MachineFunctions.MachineAndModel.FLEXF40, MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF24, MachineFunctions.MachineAndModel.FLEXF42, MachineFunctions.MachineAndModel.FLEXF25, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A, MachineFunctions.MachineAndModel.FLEXF26B, MachineFunctions.MachineAndModel.FLEXF43A, MachineFunctions.MachineAndModel.FLEXF26C, MachineFunctions.MachineAndModel.FLEXF27, MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF26D, MachineFunctions.MachineAndModel.FLEXF44A, MachineFunctions.MachineAndModel.FLEXF27A, MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A, MachineFunctions.MachineAndModel.WalkerF17, MachineFunctions.MachineAndModel.WalkerF23, MachineFunctions.MachineAndModel.WalkerF23A, MachineFunctions.MachineAndModel.WalkerF40, MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, MachineFunctions.MachineAndModel.WalkerF24, MachineFunctions.MachineAndModel.WalkerF42, MachineFunctions.MachineAndModel.WalkerF25, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A, MachineFunctions.MachineAndModel.WalkerF26B, MachineFunctions.MachineAndModel.WalkerF43A, MachineFunctions.MachineAndModel.WalkerF26C, MachineFunctions.MachineAndModel.WalkerF27, MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF26D, MachineFunctions.MachineAndModel.WalkerF44A, MachineFunctions.MachineAndModel.WalkerF27A, MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A
                    F = mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Forward)
                    R = mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Reverse)
                    T = F + R

                    Sheet.SetValue(5, 4, F.ToString & " mL")
                    Sheet.SetValue(5, 8, R.ToString & " mL")
                    Sheet.SetValue(5, 12, T.ToString & " mL")
                Case Else
                    Sheet.SetValue(5, 4, mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Forward).ToString & " mL")
                    Sheet.SetValue(5, 8, mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Reverse).ToString & " mL")
                    Sheet.SetValue(5, 12, (mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Forward) + mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Reverse)).ToString & " mL")
            End Select
        Else
            ' Unlike the branch above, the model matters here: listed models report TotalOil, and
            ' every other model reports TotalOilNoTankPerLoad.
            Select Case mModel
                Case MachineFunctions.MachineAndModel.FLEXF16, MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21, MachineFunctions.MachineAndModel.FLEXF21A, MachineFunctions.MachineAndModel.FLEXF22, MachineFunctions.MachineAndModel.FLEXF22A, MachineFunctions.MachineAndModel.FLEXF16A, MachineFunctions.MachineAndModel.FLEXF22B, MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.WalkerF21, MachineFunctions.MachineAndModel.WalkerF21A, MachineFunctions.MachineAndModel.WalkerF22, MachineFunctions.MachineAndModel.WalkerF22A, MachineFunctions.MachineAndModel.WalkerF16A, MachineFunctions.MachineAndModel.WalkerF22B, MachineFunctions.MachineAndModel.FLEXF17, MachineFunctions.MachineAndModel.FLEXF23, MachineFunctions.MachineAndModel.FLEXF23A, MachineFunctions.MachineAndModel.FLEXF40, MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF24, MachineFunctions.MachineAndModel.FLEXF42, MachineFunctions.MachineAndModel.FLEXF25, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A, MachineFunctions.MachineAndModel.FLEXF26B, MachineFunctions.MachineAndModel.FLEXF43A, MachineFunctions.MachineAndModel.FLEXF26C, MachineFunctions.MachineAndModel.FLEXF27, MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF26D, MachineFunctions.MachineAndModel.FLEXF44A, MachineFunctions.MachineAndModel.FLEXF27A, MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A, MachineFunctions.MachineAndModel.WalkerF17, MachineFunctions.MachineAndModel.WalkerF23, MachineFunctions.MachineAndModel.WalkerF23A, MachineFunctions.MachineAndModel.WalkerF40, MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, MachineFunctions.MachineAndModel.WalkerF24, MachineFunctions.MachineAndModel.WalkerF42, MachineFunctions.MachineAndModel.WalkerF25, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A, MachineFunctions.MachineAndModel.WalkerF26B, MachineFunctions.MachineAndModel.WalkerF43A, MachineFunctions.MachineAndModel.WalkerF26C, MachineFunctions.MachineAndModel.WalkerF27, MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF26D, MachineFunctions.MachineAndModel.WalkerF44A, MachineFunctions.MachineAndModel.WalkerF27A, MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A
                    F = mPattern.TotalOil(MachineFunctions.Direction.Forward)
                    R = mPattern.TotalOil(MachineFunctions.Direction.Reverse)
                    T = F + R

                    Sheet.SetValue(5, 4, F.ToString & " mL")
                    Sheet.SetValue(5, 8, R.ToString & " mL")
                    Sheet.SetValue(5, 12, T.ToString & " mL")
                ' The Case Else arm calls each direction's method twice, once for its own cell and
                ' once inside the sum for column 12.
                Case Else
                    Sheet.SetValue(5, 4, mPattern.TotalOilNoTankPerLoad(MachineFunctions.Direction.Forward).ToString & " mL")
                    Sheet.SetValue(5, 8, mPattern.TotalOilNoTankPerLoad(MachineFunctions.Direction.Reverse).ToString & " mL")
                    Sheet.SetValue(5, 12, (mPattern.TotalOilNoTankPerLoad(MachineFunctions.Direction.Forward) + mPattern.TotalOilNoTankPerLoad(MachineFunctions.Direction.Reverse)).ToString & " mL")
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Refreshes the on-screen totals. First it writes default oil labels for every model. For
    ''' listed models it then overwrites them and fills the tank A and tank B volume labels. Last,
    ''' it sets the board-crossing counts. Oil labels use FormatNumber with two decimals, so
    ''' 1234.567 shows as "1,234.57 mL" under a culture that groups with commas.
    ''' </summary>
    Private Sub CalculateOilTotals(ByVal MicPerBoard As Integer)

        Dim OVT As Single
        Dim OVF As Single
        Dim OVR As Single

        ' The three label writes below run for every model; the listed-model case then rewrites
        ' them with the same per-board values and adds the tank volumes.
        If MicPerBoard = 1 Then
            ' The Single is turned into a string and FormatNumber parses it back under the current
            ' culture before rounding to two places.
            lblOVF.Text = FormatNumber(mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Forward).ToString, 2) & " mL"
            lblOVR.Text = FormatNumber(mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Reverse).ToString, 2) & " mL"
            lblOVT.Text = FormatNumber((mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Forward) + mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Reverse)).ToString, 2) & " mL"
            Select Case mModel
                Case MachineFunctions.MachineAndModel.FLEXF16, MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21, MachineFunctions.MachineAndModel.FLEXF21A, MachineFunctions.MachineAndModel.FLEXF22, MachineFunctions.MachineAndModel.FLEXF22A, MachineFunctions.MachineAndModel.FLEXF16A, MachineFunctions.MachineAndModel.FLEXF22B, MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.WalkerF21, MachineFunctions.MachineAndModel.WalkerF21A, MachineFunctions.MachineAndModel.WalkerF22, MachineFunctions.MachineAndModel.WalkerF22A, MachineFunctions.MachineAndModel.WalkerF16A, MachineFunctions.MachineAndModel.WalkerF22B, MachineFunctions.MachineAndModel.FLEXF17, MachineFunctions.MachineAndModel.FLEXF23, MachineFunctions.MachineAndModel.FLEXF23A, MachineFunctions.MachineAndModel.FLEXF40, MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF24, MachineFunctions.MachineAndModel.FLEXF42, MachineFunctions.MachineAndModel.FLEXF25, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A, MachineFunctions.MachineAndModel.FLEXF26B, MachineFunctions.MachineAndModel.FLEXF43A, MachineFunctions.MachineAndModel.FLEXF26C, MachineFunctions.MachineAndModel.FLEXF27, MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF26D, MachineFunctions.MachineAndModel.FLEXF44A, MachineFunctions.MachineAndModel.FLEXF27A, MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A, MachineFunctions.MachineAndModel.WalkerF17, MachineFunctions.MachineAndModel.WalkerF23, MachineFunctions.MachineAndModel.WalkerF23A, MachineFunctions.MachineAndModel.WalkerF40, MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, MachineFunctions.MachineAndModel.WalkerF24, MachineFunctions.MachineAndModel.WalkerF42, MachineFunctions.MachineAndModel.WalkerF25, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A, MachineFunctions.MachineAndModel.WalkerF26B, MachineFunctions.MachineAndModel.WalkerF43A, MachineFunctions.MachineAndModel.WalkerF26C, MachineFunctions.MachineAndModel.WalkerF27, MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF26D, MachineFunctions.MachineAndModel.WalkerF44A, MachineFunctions.MachineAndModel.WalkerF27A, MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A

                    ' These locals are scoped to this Case block, which is why the Else branch
                    ' declares its own set with the same names.
                    Dim OVF1, OVR1, OVT1 As Single
                    Dim TankA, TankB As Single

                    OVF1 = mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Forward)
                    OVR1 = mPattern.TotalOilMicsPerBoard(MachineFunctions.Direction.Reverse)
                    lblOVF.Text = FormatNumber(OVF1.ToString, 2) & " mL"
                    lblOVR.Text = FormatNumber(OVR1.ToString, 2) & " mL"
                    OVT1 = OVF1 + OVR1
                    lblOVT.Text = FormatNumber(OVT1.ToString, 2) & " mL"

                    ' Each tank figure is the forward sum plus the reverse sum. Tank A comes from
                    ' the VolumeA method with TankEnum.A, and tank B from the VolumeB method with
                    ' TankEnum.B. Tank labels get two decimals but no " mL" suffix.
                    TankA = mPattern.TotalTankOilMicsPerBoardVolumeA(MachineFunctions.Direction.Forward, MachineFunctions.TankEnum.A) + mPattern.TotalTankOilMicsPerBoardVolumeA(MachineFunctions.Direction.Reverse, MachineFunctions.TankEnum.A)
                    TankB = mPattern.TotalTankOilMicsPerBoardVolumeB(MachineFunctions.Direction.Forward, MachineFunctions.TankEnum.B) + mPattern.TotalTankOilMicsPerBoardVolumeB(MachineFunctions.Direction.Reverse, MachineFunctions.TankEnum.B)
                    lblTankAVol.Text = FormatNumber(TankA.ToString, 2)
                    lblTankBVol.Text = FormatNumber(TankB.ToString, 2)

                ' Nothing runs for these two models, so, as with any model not listed, the tank
                ' labels keep whatever text they last held.
                Case MachineFunctions.MachineAndModel.WalkerF15C, MachineFunctions.MachineAndModel.FLEXF15C
            End Select
        Else
            ' These defaults use the no-tank per-load totals. For listed models they are replaced
            ' at once by TotalOil, so these figures stay visible only for models outside the list.
            lblOVF.Text = FormatNumber(mPattern.TotalOilNoTankPerLoad(MachineFunctions.Direction.Forward).ToString, 2) & " mL"
            lblOVR.Text = FormatNumber(mPattern.TotalOilNoTankPerLoad(MachineFunctions.Direction.Reverse).ToString, 2) & " mL"
            lblOVT.Text = FormatNumber((mPattern.TotalOilNoTankPerLoad(MachineFunctions.Direction.Forward) + mPattern.TotalOilNoTankPerLoad(MachineFunctions.Direction.Reverse)).ToString, 2) & " mL"


            Select Case mModel
                Case MachineFunctions.MachineAndModel.FLEXF16, MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21, MachineFunctions.MachineAndModel.FLEXF21A, MachineFunctions.MachineAndModel.FLEXF22, MachineFunctions.MachineAndModel.FLEXF22A, MachineFunctions.MachineAndModel.FLEXF16A, MachineFunctions.MachineAndModel.FLEXF22B, MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.WalkerF21, MachineFunctions.MachineAndModel.WalkerF21A, MachineFunctions.MachineAndModel.WalkerF22, MachineFunctions.MachineAndModel.WalkerF22A, MachineFunctions.MachineAndModel.WalkerF16A, MachineFunctions.MachineAndModel.WalkerF22B, MachineFunctions.MachineAndModel.FLEXF17, MachineFunctions.MachineAndModel.FLEXF23, MachineFunctions.MachineAndModel.FLEXF23A, MachineFunctions.MachineAndModel.FLEXF40, MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF24, MachineFunctions.MachineAndModel.FLEXF42, MachineFunctions.MachineAndModel.FLEXF25, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A, MachineFunctions.MachineAndModel.FLEXF26B, MachineFunctions.MachineAndModel.FLEXF43A, MachineFunctions.MachineAndModel.FLEXF26C, MachineFunctions.MachineAndModel.FLEXF27, MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF26D, MachineFunctions.MachineAndModel.FLEXF44A, MachineFunctions.MachineAndModel.FLEXF27A, MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A, MachineFunctions.MachineAndModel.WalkerF17, MachineFunctions.MachineAndModel.WalkerF23, MachineFunctions.MachineAndModel.WalkerF23A, MachineFunctions.MachineAndModel.WalkerF40, MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, MachineFunctions.MachineAndModel.WalkerF24, MachineFunctions.MachineAndModel.WalkerF42, MachineFunctions.MachineAndModel.WalkerF25, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A, MachineFunctions.MachineAndModel.WalkerF26B, MachineFunctions.MachineAndModel.WalkerF43A, MachineFunctions.MachineAndModel.WalkerF26C, MachineFunctions.MachineAndModel.WalkerF27, MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF26D, MachineFunctions.MachineAndModel.WalkerF44A, MachineFunctions.MachineAndModel.WalkerF27A, MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A
                    Dim OVF1, OVR1, OVT1 As Single
                    Dim TankA, TankB As Single

                    ' Listed models show TotalOil here, not the TotalOilNoTankPerLoad value
                    ' written just above.
                    OVF1 = mPattern.TotalOil(MachineFunctions.Direction.Forward)
                    OVR1 = mPattern.TotalOil(MachineFunctions.Direction.Reverse)
                    lblOVF.Text = FormatNumber(OVF1.ToString, 2) & " mL"
                    lblOVR.Text = FormatNumber(OVR1.ToString, 2) & " mL"
                    OVT1 = OVF1 + OVR1
                    lblOVT.Text = FormatNumber(OVT1.ToString, 2) & " mL"

                    ' This is the non-per-board counterpart of the tank sums above, using the
                    ' TotalTankOilVolume methods for both directions.
                    TankA = mPattern.TotalTankOilVolumeA(MachineFunctions.Direction.Forward, MachineFunctions.TankEnum.A) + mPattern.TotalTankOilVolumeA(MachineFunctions.Direction.Reverse, MachineFunctions.TankEnum.A)
                    TankB = mPattern.TotalTankOilVolumeB(MachineFunctions.Direction.Forward, MachineFunctions.TankEnum.B) + mPattern.TotalTankOilVolumeB(MachineFunctions.Direction.Reverse, MachineFunctions.TankEnum.B)
                    lblTankAVol.Text = FormatNumber(TankA.ToString, 2)
                    lblTankBVol.Text = FormatNumber(TankB.ToString, 2)
                Case MachineFunctions.MachineAndModel.WalkerF15C, MachineFunctions.MachineAndModel.FLEXF15C
            End Select
        End If

        ' Crossing counts are set whatever MicPerBoard or mModel hold, and they are shown
        ' unformatted through ToString.
        lblBCF.Text = mPattern.TotalCrossed(MachineFunctions.Direction.Forward).ToString
        lblBCR.Text = mPattern.TotalCrossed(MachineFunctions.Direction.Reverse).ToString
        lblBCT.Text = (mPattern.TotalCrossed(MachineFunctions.Direction.Forward) + mPattern.TotalCrossed(MachineFunctions.Direction.Reverse)).ToString

    End Sub

    ''' <summary>
    ''' The button's Text doubles as the stored forward buffer speed. It must parse as an integer,
    ''' or CInt throws before the dialog opens. The dialog starts on that value, and after it
    ''' closes, BufferSpeedSelected is written back whatever way the dialog was closed. The form is
    ''' disposed only after the value is read, because a form shown with ShowDialog is not disposed
    ''' on close.
    ''' </summary>
    Private Sub btnFBufferSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFBufferSpeed.Click

        Dim bufferspeedform As New BufferSpeedSelection(CInt(btnFBufferSpeed.Text))
        bufferspeedform.ShowDialog()

        btnFBufferSpeed.Text = bufferspeedform.BufferSpeedSelected.ToString
        bufferspeedform.Dispose()

    End Sub

    ''' <summary>
    ''' Reverse-direction counterpart of the forward buffer-speed handler. It follows the same flow,
    ''' and its Text must also parse as an integer.
    ''' </summary>
    Private Sub btnRBufferSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRBufferSpeed.Click
        Dim bufferspeedform As New BufferSpeedSelection(CInt(btnRBufferSpeed.Text))
        bufferspeedform.ShowDialog()

        btnRBufferSpeed.Text = bufferspeedform.BufferSpeedSelected.ToString
        bufferspeedform.Dispose()
    End Sub

    ''' <summary>
    ''' The tank choice is kept in two places: Tag holds the integer passed to and returned from the
    ''' dialog, and Text holds its display form from Common.GetTankText. If Tag is Nothing, CInt
    ''' yields 0, so the dialog opens with 0 as its starting value.
    ''' </summary>
    Private Sub btnFTank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFTank.Click

        Dim TankForm As New TankPerLoadSelection(CInt(btnFTank.Tag))
        TankForm.ShowDialog()
        ' Text and Tag both come from the same TankSelected value, so they stay in step whichever
        ' is assigned first.
        btnFTank.Text = Common.GetTankText(TankForm.TankSelected)
        btnFTank.Tag = TankForm.TankSelected

    End Sub

    ''' <summary>
    ''' Reverse-direction counterpart of btnFTank_Click, keeping its tank value in btnRTank.Tag and
    ''' its display text in btnRTank.Text.
    ''' </summary>
    Private Sub btnRTank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRTank.Click
        Dim TankForm As New TankPerLoadSelection(CInt(btnRTank.Tag))
        TankForm.ShowDialog()
        btnRTank.Text = Common.GetTankText(TankForm.TankSelected)
        btnRTank.Tag = TankForm.TankSelected
    End Sub


    ''' <summary>
    ''' Splits a four-character code: characters 0–1 give the tank and characters 2–3 give the
    ''' buffer speed, both returned as strings. For example, "0104" yields "01" for Tank and "04"
    ''' for BufferSpeed. A code shorter than 2 characters (Tank) or 4 characters (BufferSpeed) makes
    ''' Substring throw ArgumentOutOfRangeException, and a Nothing code throws
    ''' NullReferenceException.
    ''' </summary>
    Private Function TankOrBufferSpeed(ByVal TankOrBuffer As MachineFunctions.TankOrBufferSpeedDM, ByVal DMVal As String) As String

        ' Starting at an empty string means any enum value other than Tank or BufferSpeed returns
        ' "".
        Dim mStr As String = ""
        Select Case TankOrBuffer
            Case MachineFunctions.TankOrBufferSpeedDM.Tank
                mStr = DMVal.Substring(0, 2)
            Case MachineFunctions.TankOrBufferSpeedDM.BufferSpeed
                mStr = DMVal.Substring(2, 2)
        End Select

        Return mStr
    End Function

    ''' <summary>
    ''' Has no Handles clause, so nothing shown here attaches it to a control. When invoked, it
    ''' shows "Tank 01" and then "Buffer 04" from the sample code "0104".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Tank " & TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.Tank, "0104"))
        MsgBox("Buffer " & TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.BufferSpeed, "0104"))
    End Sub

    Private Sub btnEmailPattern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailPattern.Click

        ' The email form opens only when SavePattern returns True. A failed save sends nothing.
        ' The form receives the path the pattern was just saved to.
        If SavePattern(False) = True Then

            ' SendEmail is constructed with mPattern.Path, so it must be read after SavePattern
            ' has run rather than before.
            Dim SendEmailF As New SendEmail(mPattern.Path)
            SendEmailF.ShowDialog()
            ' The dialog is modal, so disposal waits until the user closes the email form;
            ' ShowDialog does not dispose the form by itself.
            SendEmailF.Dispose()
        End If

    End Sub

#End Region

End Class
