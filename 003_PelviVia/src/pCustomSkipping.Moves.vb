Imports System.IO

Partial Public Class pCustomSkipping
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Grids"

    Private Function Grid(ByVal LeftOrRight As String) As FarPoint.Win.Spread.FpSpread
        Return If(LeftOrRight = "L", grdLefttoRight, grdRightToLeft)
    End Function

    Private Function Data(ByVal LeftOrRight As String) As DataSet
        Return If(LeftOrRight = "L", dsLeftToRight, dsRightToLeft)
    End Function

    Private Function Table(ByVal LeftOrRight As String) As DataTable
        Return Data(LeftOrRight).Tables("System")
    End Function

    Private Function Removed(ByVal LeftOrRight As String) As Stack(Of Object())
        Return If(LeftOrRight = "L", RemovedLeftToRight, RemovedRightToLeft)
    End Function

    ''' <summary>
    ''' The standard pattern with no values: every lane to the next, "1-2" up for left to right and
    ''' from the last lane down for right to left.
    ''' </summary>
    Private Sub BuildGrid(ByVal LeftOrRight As String)
        Dim ds As DataSet = Data(LeftOrRight)
        ds.Tables.Clear()
        Dim t As DataTable = ds.Tables.Add("System")
        t.Columns.Add("Lanes", GetType(String))
        t.Columns.Add("Value", GetType(String))
        t.Columns.Add("Inches", GetType(String))
        t.Columns.Add("Centimeter", GetType(String))
        For s As Integer = 1 To LanesInCenter - 1
            Dim a As Integer = If(LeftOrRight = "L", s, LanesInCenter - s + 1)
            t.Rows.Add(a & "-" & If(LeftOrRight = "L", a + 1, a - 1), "", "", "")
        Next
        Removed(LeftOrRight).Clear()
        ShowTable(LeftOrRight)
    End Sub

    Private Sub ShowTable(ByVal LeftOrRight As String)
        Dim g As FarPoint.Win.Spread.FpSpread = Grid(LeftOrRight)
        g.DataSource = Table(LeftOrRight)
        g.Sheets(0).Columns(0).Width = 50.0F
        g.Sheets(0).Columns(1).Width = 50.0F
        g.Sheets(0).Columns(2).Width = 50.0F
        g.Sheets(0).Columns(3).Width = 80.0F
    End Sub

    ''' <summary>True when every row of the direction's grid holds a value.</summary>
    Private Function Filled(ByVal LeftOrRight As String) As Boolean
        Dim t As DataTable = Table(LeftOrRight)
        If t.Rows.Count = 0 Then Return False
        For Each r As DataRow In t.Rows
            If Not IsNumeric(r("Value")) OrElse Not CStr(r("Lanes")).Contains("-") Then Return False
        Next
        Return True
    End Function

    Private Sub SetRowValue(ByVal r As DataRow, ByVal Pulses As Integer)
        r("Value") = Pulses.ToString
        r("Inches") = FormatNumber(Pulses * 0.31, 2)
        r("Centimeter") = FormatNumber(Pulses * 0.31 * 2.54, 2)
    End Sub

    ''' <summary>
    ''' The step #7 word of a row is the one of the lane it starts from: lane s left to right is word
    ''' s - 1 from D8880; right to left, grid row LanesInCenter - s is word 89 minus that row from
    ''' D8969, as pStandardSkipping and pGlobalLaneToLaneAdjustments read and send them.
    ''' </summary>
    Private Function WordOf(ByVal Lanes As String, ByVal LeftOrRight As String) As Integer
        Dim s As Integer = CInt(Lanes.Split("-"c)(0))
        If LeftOrRight = "L" Then Return LeftToRightStep7 + s - 1
        Return RightToLeftStep7 + 89 - (LanesInCenter - s)
    End Function

    ''' <summary>Shows the active row in the lane and step #7 labels and the number of lanes the pattern stops at.</summary>
    Private Sub SetValuesFromGrid()
        If Direction = "" Then Exit Sub
        Dim t As DataTable = Table(Direction)
        lblNumberOfLanesInSkipPatternValue.Text = (t.Rows.Count + 1).ToString
        Dim rIndex As Integer = Grid(Direction).ActiveSheet.ActiveRowIndex
        If rIndex < 0 OrElse rIndex >= t.Rows.Count Then Exit Sub
        Dim Lanes() As String = CStr(t.Rows(rIndex)("Lanes")).Split("-"c)
        lblStartLane.Text = Lanes(0)
        lblEndLane.Text = If(Lanes.Length > 1, Lanes(1), "")
        lblStep7Value.Text = CStr(t.Rows(rIndex)("Value"))
        lblStep7ValueInches.Text = CStr(t.Rows(rIndex)("Inches"))
        lblStep7ValueCent.Text = CStr(t.Rows(rIndex)("Centimeter"))
    End Sub

    Private Sub SelectRow(ByVal rIndex As Integer)
        Dim g As FarPoint.Win.Spread.FpSpread = Grid(Direction)
        g.ActiveSheet.ActiveRowIndex = rIndex
        g.ActiveSheet.Models.Selection.SetSelection(rIndex, 0, 1, g.Sheets(0).Columns.Count)
        g.ShowRow(0, rIndex, FarPoint.Win.Spread.VerticalPosition.Top)
        SetValuesFromGrid()
    End Sub

    Private Sub grdLefttoRight_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdLefttoRight.SelectionChanged
        SetValuesFromGrid()
    End Sub

    Private Sub grdRightToLeft_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdRightToLeft.SelectionChanged
        SetValuesFromGrid()
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If Direction = "" Then Exit Sub
        Dim rIndex As Integer = Grid(Direction).ActiveSheet.ActiveRowIndex
        If rIndex < Table(Direction).Rows.Count - 1 Then SelectRow(rIndex + 1)
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        If Direction = "" Then Exit Sub
        Dim rIndex As Integer = Grid(Direction).ActiveSheet.ActiveRowIndex
        If rIndex > 0 Then SelectRow(rIndex - 1)
    End Sub

#End Region

#Region "Direction"

    Private Sub btnLeftToRight_Click(sender As Object, e As EventArgs) Handles btnLeftToRight.Click
        SetDirection("L")
    End Sub

    Private Sub btnRightToLeft_Click(sender As Object, e As EventArgs) Handles btnRightToLeft.Click
        SetDirection("R")
    End Sub

    ''' <summary>
    ''' Lights the chosen direction and shows its grid. A grid with no values yet is read from the
    ''' PLC; editing, saving and sending wait for values.
    ''' </summary>
    Private Sub SetDirection(ByVal LeftOrRight As String)
        Direction = LeftOrRight
        btnLeftToRight.BackColor = If(LeftOrRight = "L", Color.LightYellow, Color.Transparent)
        btnLeftToRight.ForeColor = If(LeftOrRight = "L", Color.Black, Color.White)
        btnRightToLeft.BackColor = If(LeftOrRight = "R", Color.LightYellow, Color.Transparent)
        btnRightToLeft.ForeColor = If(LeftOrRight = "R", Color.Black, Color.White)
        mnuOpenLeftToRightFile.Enabled = LeftOrRight = "L"
        mnuOpenRightToLeftFile.Enabled = LeftOrRight = "R"
        mnuDeleteLeftToRight.Enabled = LeftOrRight = "L"
        mnuDeleteRightToLeft.Enabled = LeftOrRight = "R"
        grdLefttoRight.Visible = LeftOrRight = "L"
        grdRightToLeft.Visible = LeftOrRight = "R"
        If LeftOrRight <> "" AndAlso Filled(LeftOrRight) Then
            ValuesShown()
        Else
            EnableEditing(False)
            If LeftOrRight <> "" AndAlso mOmron IsNot Nothing Then
                mOmron.ReadAny("D" & If(LeftOrRight = "L", LeftToRightStep7, RightToLeftStep7), 90)
            End If
        End If
    End Sub

    Private Sub EnableEditing(ByVal Enable As Boolean)
        mnuSaveLeftToRight.Enabled = Enable AndAlso Direction = "L"
        mnuSaveRightToLeft.Enabled = Enable AndAlso Direction = "R"
        mnuSendLeftToRight.Enabled = Enable AndAlso Direction = "L"
        mnuSendRightToLeft.Enabled = Enable AndAlso Direction = "R"
        For Each c As Control In New Control() {btnPlus1, btnPlus10, btnMinus1, btnMinus10, btnPlus1All, btnPlus10All, btnMinus1All, btnMinus10All, btnSkip1Lane, btnSkip1Pair, btnPlusSkip, btnMinusSkip, btnNext, btnPrevious}
            c.Enabled = Enable
        Next
        lblStep7.BackColor = If(Enable, Color.LightYellow, Color.Transparent)
        lblStep7.ForeColor = If(Enable, Color.Black, Color.White)
    End Sub

    ''' <summary>After a read or an open: editing on, the first row chosen.</summary>
    Private Sub ValuesShown()
        EnableEditing(True)
        SelectRow(0)
    End Sub

#End Region

#Region "Read and Send"

    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            Case "D23304"
                LanesInCenter = CInt(e.Values(0))
                lblNumberOfLanesInCenterValue.Text = LanesInCenter.ToString
                BuildGrid("L")
                BuildGrid("R")
                SetDirection(Direction)
            Case "D" & LeftToRightStep7, "D" & RightToLeftStep7
                Dim LeftOrRight As String = If(e.PlcAddress = "D" & LeftToRightStep7, "L", "R")
                Dim first As Integer = If(LeftOrRight = "L", LeftToRightStep7, RightToLeftStep7)
                For Each r As DataRow In Table(LeftOrRight).Rows
                    SetRowValue(r, CInt(e.Values(WordOf(CStr(r("Lanes")), LeftOrRight) - first)))
                Next
                If Direction = LeftOrRight Then ValuesShown()
                doBalloon("Read Complete!", 3)
        End Select
    End Sub

    Private Sub mnuSendLeftToRight_Click(sender As Object, e As EventArgs) Handles mnuSendLeftToRight.Click
        SendPattern("L")
    End Sub

    Private Sub mnuSendRightToLeft_Click(sender As Object, e As EventArgs) Handles mnuSendRightToLeft.Click
        SendPattern("R")
    End Sub

    ''' <summary>
    ''' Writes each row's value to the step #7 word of the lane it starts from. The words of the
    ''' lanes the pattern travels past are left as they are.
    ''' </summary>
    Private Sub SendPattern(ByVal LeftOrRight As String)
        Dim name As String = If(LeftOrRight = "L", "Left To Right", "Right To Left")
        If DoQuestionBalloon("SEND " & name & " Custom Skip settings?", "OK") = DialogResult.No Then Exit Sub
        For Each r As DataRow In Table(LeftOrRight).Rows
            mOmron.WriteData("D" & WordOf(CStr(r("Lanes")), LeftOrRight), CStr(r("Value")))
        Next
        doBalloon("Send " & name & " Complete!", 3)
    End Sub

#End Region

#Region "Files"

    Private Function Folder(ByVal LeftOrRight As String) As String
        Return AppPath() & If(LeftOrRight = "L", LeftToRightFolder, RightToLeftFolder)
    End Function

    Private Sub mnuOpenLeftToRightFile_Click(sender As Object, e As EventArgs) Handles mnuOpenLeftToRightFile.Click
        OpenPattern("L")
    End Sub

    Private Sub mnuOpenRightToLeftFile_Click(sender As Object, e As EventArgs) Handles mnuOpenRightToLeftFile.Click
        OpenPattern("R")
    End Sub

    ''' <summary>
    ''' Reads a saved pattern into the direction's grid. A file without a lane pair and a value in
    ''' every row is not a skip pattern: the grid is emptied again.
    ''' </summary>
    Private Sub OpenPattern(ByVal LeftOrRight As String)
        Dim objPatterns As New PatternList(Folder(LeftOrRight), "xml")
        objPatterns.ShowDialog()
        If objPatterns.FilePath = "" Then Exit Sub

        Table(LeftOrRight).Clear()
        Removed(LeftOrRight).Clear()
        Try
            Data(LeftOrRight).ReadXml(objPatterns.FilePath)
        Catch ex As Exception
        End Try
        ShowTable(LeftOrRight)
        If Filled(LeftOrRight) Then
            ValuesShown()
        Else
            doBalloon("This is Not a Lane To  Lane File!", 4)
            BuildGrid(LeftOrRight)
            EnableEditing(False)
        End If
    End Sub

    Private Sub mnuSaveLeftToRight_Click(sender As Object, e As EventArgs) Handles mnuSaveLeftToRight.Click
        SavePattern("L")
    End Sub

    Private Sub mnuSaveRightToLeft_Click(sender As Object, e As EventArgs) Handles mnuSaveRightToLeft.Click
        SavePattern("R")
    End Sub

    Private Sub SavePattern(ByVal LeftOrRight As String)
        Dim objPatternSave As New SaveBox(LeftOrRight = "L", False)
        objPatternSave.ShowDialog()
        If objPatternSave.FileName = "" Then Exit Sub
        Data(LeftOrRight).WriteXml(Folder(LeftOrRight) & "\" & objPatternSave.FileName)
    End Sub

    Private Sub mnuDeleteLeftToRight_Click(sender As Object, e As EventArgs) Handles mnuDeleteLeftToRight.Click
        DeletePattern("L")
    End Sub

    Private Sub mnuDeleteRightToLeft_Click(sender As Object, e As EventArgs) Handles mnuDeleteRightToLeft.Click
        DeletePattern("R")
    End Sub

    Private Sub DeletePattern(ByVal LeftOrRight As String)
        Dim objPatterns As New PatternList(Folder(LeftOrRight), "xml")
        objPatterns.ShowDialog()
        If objPatterns.FilePath <> "" Then File.Delete(objPatterns.FilePath)
    End Sub

#End Region

#Region "Plus, Minus and Skip"

    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        ChangeValues(-10, False)
    End Sub

    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        ChangeValues(-1, False)
    End Sub

    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        ChangeValues(1, False)
    End Sub

    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        ChangeValues(10, False)
    End Sub

    Private Sub btnMinus10All_Click(sender As Object, e As EventArgs) Handles btnMinus10All.Click
        ChangeValues(-10, True)
    End Sub

    Private Sub btnMinus1All_Click(sender As Object, e As EventArgs) Handles btnMinus1All.Click
        ChangeValues(-1, True)
    End Sub

    Private Sub btnPlus1All_Click(sender As Object, e As EventArgs) Handles btnPlus1All.Click
        ChangeValues(1, True)
    End Sub

    Private Sub btnPlus10All_Click(sender As Object, e As EventArgs) Handles btnPlus10All.Click
        ChangeValues(10, True)
    End Sub

    ''' <summary>
    ''' Adds Pulses to the active row (Edit Row) or to every row (Edit All). A change that would
    ''' take any of those rows outside MinPulses to MaxPulses is dropped whole.
    ''' </summary>
    Private Sub ChangeValues(ByVal Pulses As Integer, ByVal AllRows As Boolean)
        If Direction = "" OrElse Not Filled(Direction) Then Exit Sub
        Dim t As DataTable = Table(Direction)
        Dim rIndex As Integer = Grid(Direction).ActiveSheet.ActiveRowIndex
        Dim rows As New List(Of DataRow)
        For i As Integer = 0 To t.Rows.Count - 1
            If AllRows OrElse i = rIndex Then rows.Add(t.Rows(i))
        Next
        For Each r As DataRow In rows
            Dim v As Integer = CInt(r("Value")) + Pulses
            If v < MinPulses OrElse v > MaxPulses Then Exit Sub
        Next
        For Each r As DataRow In rows
            SetRowValue(r, CInt(r("Value")) + Pulses)
        Next
        SetValuesFromGrid()
    End Sub

    Private Sub btnSkip1Lane_Click(sender As Object, e As EventArgs) Handles btnSkip1Lane.Click
        SkipLanes(1)
    End Sub

    Private Sub btnSkip1Pair_Click(sender As Object, e As EventArgs) Handles btnSkip1Pair.Click
        SkipLanes(2)
    End Sub

    ''' <summary>
    ''' Joins the active row with the next Count rows: the machine travels from the row's start lane
    ''' straight to the end lane of the last one joined, so their step #7 values add up. For
    ''' example "3-4" (100) with Skip 1 Lane and "4-5" (110) becomes "3-5" (210).
    ''' </summary>
    Private Sub SkipLanes(ByVal Count As Integer)
        If Direction = "" OrElse Not Filled(Direction) Then Exit Sub
        Dim t As DataTable = Table(Direction)
        Dim rIndex As Integer = Grid(Direction).ActiveSheet.ActiveRowIndex
        If rIndex < 0 OrElse rIndex + Count > t.Rows.Count - 1 Then
            doBalloon("There are not enough lanes after this one to skip.", 3)
            Exit Sub
        End If
        Dim Pulses As Integer = 0
        For i As Integer = rIndex To rIndex + Count
            Pulses += CInt(t.Rows(i)("Value"))
        Next
        If Pulses > MaxPulses Then Exit Sub
        Dim EndLane As String = CStr(t.Rows(rIndex + Count)("Lanes")).Split("-"c)(1)
        t.Rows(rIndex)("Lanes") = CStr(t.Rows(rIndex)("Lanes")).Split("-"c)(0) & "-" & EndLane
        SetRowValue(t.Rows(rIndex), Pulses)
        For i As Integer = 1 To Count
            t.Rows.RemoveAt(rIndex + 1)
        Next
        SelectRow(rIndex)
    End Sub

    ''' <summary>Takes the last move off the pattern, so it stops one lane sooner. One move always stays.</summary>
    Private Sub btnMinusSkip_Click(sender As Object, e As EventArgs) Handles btnMinusSkip.Click
        If Direction = "" OrElse Not Filled(Direction) Then Exit Sub
        Dim t As DataTable = Table(Direction)
        If t.Rows.Count < 2 Then Exit Sub
        Removed(Direction).Push(t.Rows(t.Rows.Count - 1).ItemArray)
        t.Rows.RemoveAt(t.Rows.Count - 1)
        SelectRow(Math.Min(Grid(Direction).ActiveSheet.ActiveRowIndex, t.Rows.Count - 1))
    End Sub

    ''' <summary>Puts back the last move the minus button took off.</summary>
    Private Sub btnPlusSkip_Click(sender As Object, e As EventArgs) Handles btnPlusSkip.Click
        If Direction = "" OrElse Not Filled(Direction) OrElse Removed(Direction).Count = 0 Then Exit Sub
        Table(Direction).Rows.Add(Removed(Direction).Pop())
        SetValuesFromGrid()
    End Sub

#End Region

End Class
