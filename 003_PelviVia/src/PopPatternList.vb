''' <summary>
''' Lists the .txt files in the Patterns folder under the application path and lets the user pick
''' one, returning its full path in SelectedPattern. On load, the list box and the Patterns array
''' are filled in the same order, so a list index maps straight to a stored path. OK or a
''' double-click copies the chosen path and closes the form, and Cancel clears it. Dragging
''' lblPattern moves the form.
''' </summary>
Public Class PopPatternList
    ' open dialog
    Dim index As Int32 = 0
    Dim Patterns(1499) As String    ' folder lists
    Public SelectedPattern As String = ""   ' return selected value
    Private posX, posY As Integer    ' Drag position
    Private drag As Boolean

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles lblPattern.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles lblPattern.MouseMove
        If drag = True Then
            ' Keeps the cursor's offset from the form corner, recorded on mouse down, so the form
            ' follows the pointer without jumping.
            Me.Top = System.Windows.Forms.Cursor.Position.Y - posY
            Me.Left = System.Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles lblPattern.MouseDown
        drag = True
        posX = System.Windows.Forms.Cursor.Position.X - Me.Left
        posY = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ' Form load
    Private Sub PopPatternList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ListPatterns("Patterns", pList, Patterns)
    End Sub

    ' List Patterns
    Private Sub ListPatterns(Folder As String, Dropdown As ListBox, strArray() As String)
        index = 0
        Dim fileEntries() As String = IO.Directory.GetFiles(Common.AppPath() & Folder)
        For Each fileName As String In fileEntries
            ' Each path is written at the current index, but index advances only for .txt files,
            ' so the next file overwrites a non-.txt path and Patterns(i) stays matched to list
            ' item i; more than 1500 files would overrun the array.
            strArray(index) = fileName ' store the path
            Dim nameStart As Integer = fileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1
            Dim extStart As Integer = fileName.LastIndexOf(".") + 1
            Dim txt As String = ""
            ' The match is case-sensitive, so "a.TXT" is skipped; for "...\Patterns\hip.txt" the
            ' list shows "hip.txt".
            If fileName.Substring(extStart) = "txt" Then
                txt = fileName.Substring(nameStart)
                Dropdown.Items.Add(txt)
                index += 1
            End If
        Next fileName
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If pList.SelectedIndex = -1 Then
            Return
        Else
            ' With nothing selected the form stays open and SelectedPattern keeps its value.
            SelectedPattern = Patterns(pList.SelectedIndex)
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SelectedPattern = ""
        Me.Close()
    End Sub

    Private Sub pList_DoubleClick(sender As Object, e As EventArgs) Handles pList.DoubleClick
        If pList.SelectedIndex = -1 Then
            Return
        Else
            SelectedPattern = Patterns(pList.SelectedIndex)
            Me.Close()
        End If
    End Sub
End Class
