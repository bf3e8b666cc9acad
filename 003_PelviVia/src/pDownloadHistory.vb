' Shows the pattern download history kept in Patterns.xml in a spread grid, and handles page
' navigation and window state through the shared mMain form. AlwaysRunMe reloads the grid from the
' file each time it is called. Print exports the grid to PatternHistory.xls in the app folder,
' then records the caller in the shared FromWhere and opens the report page. Clear permanently
' deletes the history file, empties the shared dsP and detaches the grid.
Imports DevExpress.XtraEditors
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Public Class pDownloadHistory
  Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
    mMain.LoadPage(mMain.States.OilPatterns, Me)
  End Sub

  Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
    CloseBradatix()
  End Sub

  Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
    If mMain.WindowState = FormWindowState.Maximized Then
      mMain.WindowState = FormWindowState.Normal
    Else
      mMain.WindowState = FormWindowState.Maximized
    End If
  End Sub

  Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
    mMain.WindowState = FormWindowState.Minimized
  End Sub

  Public Sub AlwaysRunMe()
    OnLoadMe()
  End Sub

  ''' <summary>
  ''' When Patterns.xml is missing, the DataSet has no tables, so Tables(0) throws and the Catch
  ''' leaves the grid as it was.
  ''' </summary>
  Private Sub OnLoadMe()
    Dim ds As New DataSet
    If IO.File.Exists(AppPath() & "Patterns.xml") Then
      ds.ReadXml(AppPath() & "Patterns.xml")
    End If
    Try
      Me.grd.Sheets(0).DataSource = ds.Tables(0)
      With Me.grd.Sheets(0)
        .Columns(0).Width = 80
        .Columns(1).Width = 250
        .Columns(2).Width = 300
        ' Sorts on the third column, descending, so the newest-ordered entries come first when
        ' that column holds sortable values.
        .SortRows(2, False, True)
      End With
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Switches the active sheet between white-on-black for screen display and black-on-white for
  ''' export, covering rows, columns, the gray area and the control background.
  ''' </summary>
  Private Sub SetColorForPrinting(DoPrint As Boolean)
    Dim i As Integer
    If DoPrint Then
      For i = 0 To Me.grd.ActiveSheet.Rows.Count - 1
        Me.grd.ActiveSheet.Rows(i).BackColor = Color.White
        Me.grd.ActiveSheet.Rows(i).ForeColor = Color.Black
      Next
      For i = 0 To Me.grd.ActiveSheet.Columns.Count - 1
        Me.grd.ActiveSheet.Columns(i).BackColor = Color.White
      Next
      Me.grd.ActiveSheet.GrayAreaBackColor = Color.White
      Me.grd.BackColor = Color.White
    Else
      For i = 0 To Me.grd.ActiveSheet.Rows.Count - 1
        Me.grd.ActiveSheet.Rows(i).BackColor = Color.Black
        Me.grd.ActiveSheet.Rows(i).ForeColor = Color.White
      Next
      For i = 0 To Me.grd.ActiveSheet.Columns.Count - 1
        Me.grd.ActiveSheet.Columns(i).BackColor = Color.Black
      Next
      Me.grd.ActiveSheet.GrayAreaBackColor = Color.Black
      Me.grd.BackColor = Color.Black
    End If
  End Sub

  Private Sub btnPrint_Click1(sender As Object, e As EventArgs) Handles btnPrint.Click
    Dim spath As String = ""
    spath = "PatternHistory.xls"
    ' The white scheme applies only while saving; Finally restores black even when the save fails,
    ' and the Return in Catch keeps the report page from opening.
    SetColorForPrinting(True)
    Try
      Me.grd.SaveExcel(AppPath() & spath, FarPoint.Excel.ExcelSaveFlags.SaveAsFiltered)
    Catch ex As Exception
      doBalloon(ex.Message, 3)
      Return
    Finally
      SetColorForPrinting(False)
    End Try
    FromWhere = "DownLoadHistory"
    mMain.LoadPage(mMain.States.Settings_Report, Me)
  End Sub

  Private Sub btnClear_Click1(sender As Object, e As EventArgs) Handles btnClear.Click
    ' Only a Yes answer deletes the file; any other result leaves the history untouched.
    If DoQuestionBalloon("Clear Pattern Download History?  This will be Permanent!", "OK") = DialogResult.Yes Then
      IO.File.Delete(AppPath() & "Patterns.xml")
      dsP.Clear()
      Me.grd.Sheets(0).DataSource = Nothing
    End If
  End Sub

  ''' <summary>
  ''' Collapses every group row after the user groups the grid, so each group starts folded.
  ''' </summary>
  Private Sub grd_Grouped(sender As Object, e As EventArgs) Handles grd.Grouped
    Dim s As FpSpread = CType(sender, FpSpread)
    If TypeOf (s.ActiveSheet.Models.Data) Is GroupDataModel Then
      Dim model As GroupDataModel = CType(s.ActiveSheet.Models.Data, GroupDataModel)
      For i As Integer = 0 To s.ActiveSheet.RowCount - 1
        If model.IsGroup(i) Then
          model.GetGroup(i).Expanded = False
        End If
      Next
    End If
  End Sub

  Private Sub MenuButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnClear.MouseEnter, btnPrint.MouseEnter
    Dim btn As LabelControl = CType(sender, LabelControl)
    ' Enlarges the hovered label to 18 point; MouseLeave returns it to 14.
    btn.Font = HoverFont(btn.Font.FontFamily, 18, FontStyle.Bold)
  End Sub

  Private Sub MenuButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnClear.MouseLeave, btnPrint.MouseLeave
    Dim btn As LabelControl = CType(sender, LabelControl)
    btn.Font = HoverFont(btn.Font.FontFamily, 14, FontStyle.Bold)
  End Sub

End Class
