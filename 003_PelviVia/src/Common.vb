' Holds the application-wide state and helpers that forms share: the open MDI child in frmDialog,
' the patterns dataset dsP kept in Patterns.xml beside the executable, and user settings read and
' saved through My.Settings. Forms are swapped by openfromInstance, which first closes and
' disposes whatever frmDialog holds, so only one tracked child is open at a time. Pattern data
' flows from OpenPatternsDataset, which loads or creates the file, to AddDownloadedPattern, which
' appends a row and rewrites the whole file. Conversion helpers turn controller hex strings into
' text, counts into feet and decimals into whole numbers, and CommonData keeps module-level
' integer arrays shared across the program.
Imports System.IO
Imports System.Net
Imports System.Net.WebException
Imports OmronDriver
Imports System.Text.RegularExpressions

Public Module Common

    Public Enum ePortStatus
        Standard = 0
        Blue = 1
    End Enum
    ''' <summary>
    ''' The child form opened last by openfromInstance; closeCurrentForm disposes it and resets it
    ''' to Nothing.
    ''' </summary>
    Public frmDialog As System.Windows.Forms.Form
    Public SelectedCulture As System.Globalization.CultureInfo
    Public CurrentMachine As String
    Public FromWhere As String
    Public OpenForm As New ManageForms(AddressOf openfromInstance)
    Public CloseForm As New CloseForms(AddressOf ClosePreviousForm)
    Public Lang As String = ""
    Public dsP As New dsPatterns
    ''' <summary>
    ''' Read from the settings once, when the module is first used; later setting changes do not
    ''' update it.
    ''' </summary>
    Public Com As String = My.Settings.Comm
    Public DownloadSlot As String = ""
    ''' <summary>
    ''' Delegates bound to UpdateLabelText and EnableDisableButtons so these helpers can be passed
    ''' where a delegate is needed.
    ''' </summary>
    Public SetLabelText As New delLabelText(AddressOf UpdateLabelText)
    Public SetButtonState As New delButtons(AddressOf EnableDisableButtons)

    Public Function StripTags(ByVal html As String) As String
        ' The lazy ".*?" stops at the first ">", so each tag is removed on its own, together with
        ' any "&" characters right after it; for example "<b>x</b>" becomes "x".
        Return System.Text.RegularExpressions.Regex.Replace(html, "<.*?>&*", "")
    End Function


    Public Sub IsComma()
        ' Forces the calling thread to en-US so numbers format and parse with "." as the decimal
        ' separator; other threads keep their culture.
        If System.Globalization.CultureInfo.CurrentCulture.Name <> "en-US" Then
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        End If
    End Sub

    Public Sub EnableDisableButtons(ByVal C As System.Windows.Forms.Control, ByVal Enable As Boolean)
        ' Controls other than Button are left untouched.
        If TypeOf (C) Is Button Then
            C.Enabled = Enable
        End If
    End Sub

    Public Sub Set_AppCnn(ByVal PortStatus As Integer)
        ' Only 0 and 1 change the stored port status; any other value still saves the settings
        ' unchanged.
        Select Case PortStatus
            Case ePortStatus.Standard
                My.Settings.PortStatus = ePortStatus.Standard
            Case ePortStatus.Blue
                My.Settings.PortStatus = ePortStatus.Blue
        End Select
        My.Settings.Save()
    End Sub

    Public Sub UpdateLabelText(ByVal L As DevExpress.XtraEditors.LabelControl, ByVal msg As String)
        ' The type check fails only when L is Nothing, so a missing label is ignored instead of
        ' throwing.
        If TypeOf (L) Is DevExpress.XtraEditors.LabelControl Then
            L.Text = msg
        End If
    End Sub

    Public Sub KillExcel()
        Dim myProcesses As System.Diagnostics.Process()
        ' Every running process with that name is terminated without prompting, including ones the
        ' user opened.
        myProcesses = System.Diagnostics.Process.GetProcessesByName("EXCEL")
        For Each instance As System.Diagnostics.Process In myProcesses
            instance.Kill()
        Next
    End Sub
    Public Sub KillAdobe()
        Dim myProcesses As System.Diagnostics.Process()
        myProcesses = System.Diagnostics.Process.GetProcessesByName("AcroRD32")
        For Each instance As System.Diagnostics.Process In myProcesses
            instance.Kill()
        Next
    End Sub
    Public Function DefaultPrinterName() As String
        ' A new PrinterSettings reports the system default printer; any failure reading it yields
        ' an empty string.
        Dim objPS As New System.Drawing.Printing.PrinterSettings
        Try
            Return objPS.PrinterName
        Catch ex As Exception
            Return ""
        Finally
            objPS = Nothing
        End Try
    End Function
    ''' <summary>
    ''' This truncates toward zero by keeping only the text before the first ".". For example,
    ''' 10.504 becomes 10 and -3.7 becomes -3. The number is formatted with the invariant culture,
    ''' so "." is always the decimal separator.
    ''' </summary>
    Public Function ReturnWholeNumberFromDecimal(ByVal number As Decimal) As Integer
        Dim tmpStrA As String = number.ToString(Globalization.CultureInfo.InvariantCulture)
        Dim tmpStrB As String = tmpStrA.ToString().Split("."c)(0)
        ' A whole part outside the Integer range makes Convert.ToInt32 throw an OverflowException.
        ReturnWholeNumberFromDecimal = System.Convert.ToInt32(CDec(tmpStrB))
    End Function
    Public Function GetTankText(ByVal Tank As Integer) As String
        ' Any other tank number falls out of the Select and the function returns Nothing.
        Select Case Tank
            Case 0
                Return "A"
            Case 1
                Return "B"
            Case 2
                Return "A+B"
        End Select
    End Function


    Public Function CountsToFeet(ByVal counts As Integer) As Integer
        ' Uses 119 counts per 10 feet, truncated: 238 counts gives 2380 / 119 = 20 feet, and 100
        ' counts gives 8.40, returned as 8.
        Return ReturnWholeNumberFromDecimal(((counts * 10) / 119))
    End Function

    Public Function FeetToCounts(ByVal Feet As Integer) As Integer
        ' The inverse ratio, also truncated: 10 feet gives 119 counts, while 3 feet gives 35.7,
        ' returned as 35, so a round trip can lose a count.
        Return ReturnWholeNumberFromDecimal(((Feet * 119) / 10))
    End Function


    Public Function ReadSetting(ByVal Item As String) As String
        Return My.Settings.Item(Item)

    End Function
    Public Sub WriteSettings(ByVal Item As String, ByVal Value As String)
        ' Each overload saves immediately, so every write persists the full settings store.
        My.Settings.Item(Item) = Value
        My.Settings.Save()
    End Sub
    Public Sub WriteSettings(ByVal Item As String, ByVal Value As Boolean)
        My.Settings.Item(Item) = Value
        My.Settings.Save()
    End Sub
    Public Sub WriteSettings(ByVal Item As String, ByVal Value As Integer)
        My.Settings.Item(Item) = Value
        My.Settings.Save()
    End Sub
    Public Sub SetMachine(ByVal Machine As Integer)
        My.Settings.Save()
        ' 0 stores "W" and 1 stores "I"; other values leave Machine as it was.
        Select Case Machine
            Case 0
                My.Settings.Machine = "W"
            Case 1
                My.Settings.Machine = "I"
        End Select
        My.Settings.Save()
    End Sub
    Public Sub openfromInstance(ByVal frmInstance As System.Windows.Forms.Form)
        ' The previous child is closed first, so frmDialog never refers to two forms.
        closeCurrentForm()
        Try
            frmInstance.MdiParent = mMain
            frmInstance.StartPosition = FormStartPosition.CenterScreen
            frmInstance.BringToFront()
            frmInstance.Show()
            ' Set only after Show succeeds; if any step throws, the message goes to the console
            ' and frmDialog stays Nothing after the close above.
            frmDialog = frmInstance
        Catch ex As Exception
            System.Console.WriteLine(ex.Message)
        End Try
    End Sub
    Public Sub closeCurrentForm()
        If Not (frmDialog Is Nothing) Then
            frmDialog.Close()
            frmDialog.Dispose()
            frmDialog = Nothing
            ' The pause runs on the calling thread, so the interface blocks for 150 ms on each
            ' form switch.
            System.Threading.Thread.Sleep(150)
        End If
    End Sub

    Public Sub ClosePreviousForm(ByVal f As System.Windows.Forms.Form)
        If Not (f Is Nothing) Then

            f.Close()
            f.Dispose()
            f = Nothing
          
        End If
    End Sub

    Public Function AppPath() As String
        Return System.Windows.Forms.Application.StartupPath & IO.Path.DirectorySeparatorChar
    End Function
    Public Sub CloseBradatix()
        ' Any answer other than No ends the process at once through End.
        If DoQuestionBalloon("Close Bradatix and Exit?", "Exit") = Windows.Forms.DialogResult.No Then
        Else
            End
        End If
    End Sub
    Public Sub CloseBradatixPage()
        If DoQuestionBalloon("Close Bradatix and Exit?", "Exit") = System.Windows.Forms.DialogResult.No Then
        Else
            End
        End If
    End Sub
    Public Sub doBalloon(ByVal msg As String, ByVal TimeOut As Integer)
        ' Shown modally, so the caller waits until the box is dismissed.
        Dim b As New MyMessageBox(msg, TimeOut)
        b.ShowDialog()

    End Sub
    Public Sub doBalloon(ByVal msg As String, ByVal TimeOut As Integer, ByVal OKText As String)
        Dim b As New MyMessageBox(msg, OKText, TimeOut)
        b.ShowDialog()
    End Sub

    Public Function DoQuestionBalloon(ByVal msg As String, ByVal OKText As String) As DialogResult
        ' Passes -1 where doBalloon passes a timeout, and returns the box's DialogResult so
        ' callers can test for No.
        Dim q As New MyMessageBox(msg, OKText, -1)
        Return q.ShowDialog
    End Function

    ''' <summary>
    ''' Runs a page's report. When it fails the user is told why and False is returned, so the
    ''' page stays where it is.
    ''' </summary>
    Public Function ReportMade(ByVal makeReport As Action) As Boolean
        Try
            makeReport()
            Return True
        Catch ex As Exception
            doBalloon("Report Failed. " & ex.Message, 3)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Hover fonts are made once per family, size and style and then reused.
    ''' </summary>
    Private hoverFonts As New Dictionary(Of String, Font)

    Public Function HoverFont(ByVal family As FontFamily, ByVal size As Single, Optional ByVal style As FontStyle = FontStyle.Regular) As Font
        ' The key joins name, size and style, so Bold and Regular of one family and size are
        ' separate entries. Entries are never removed, so a returned Font is shared by every
        ' caller and must not be disposed by one of them.
        Dim key As String = family.Name & "|" & size.ToString() & "|" & style.ToString()
        If Not hoverFonts.ContainsKey(key) Then hoverFonts.Add(key, New Font(family, size, style))
        Return hoverFonts(key)
    End Function

    Public Function DoPatternQuestionBalloon(ByVal msg As String, ByVal OKText As String, ByVal Slot As String) As DialogResult
        Dim q As New MyPatternMessageBox(msg, OKText, -1, Slot)
        Return q.ShowDialog
    End Function


    Public Delegate Sub ManageForms(ByVal F As System.Windows.Forms.Form)
    Public Delegate Sub CloseForms(ByVal F As System.Windows.Forms.Form)

    Public Enum FileSelectionEnum

        NewPattern
        OpenPattern
        SavePattern
        SaveAsPattern
        DeletePattern
        None
    End Enum

    Public Enum HelpSelection
        ConnectBlue
    End Enum

    Public Delegate Sub delButtons(ByVal C As System.Windows.Forms.Control, ByVal Enable As Boolean)
    Public Delegate Sub delLabelText(ByVal L As DevExpress.XtraEditors.LabelControl, ByVal msg As String)





    Public Function RoundUp(ByVal num As Single) As Single
        ' Adds a fixed 0.05, e.g. 1.25 becomes about 1.3; the value is not rounded to any number
        ' of places.
        Return num + 0.05
    End Function

    Public Function IsOdd(ByVal lngNumber As Int64) As Boolean
        ' Mod keeps the sign of the dividend, so -3 Mod 2 is -1, which still counts as odd.
        IsOdd = (lngNumber Mod 2) <> 0
    End Function


   
    Public Function StringToHex(ByVal Data As String) As String
        Dim hPer As String = ""
        Dim hexData As String = ""
        ' Each character becomes its Hex code with no padding, so "Az" gives "417A" but a
        ' character below &H10 yields a single digit.
        While Data.Length > 0
            'getting a single character in the string
            hPer = Hex(Asc(Data.Substring(0, 1).ToString))
            'trimming the original string by removing the first character
            Data = Data.Substring(1, Data.Length - 1)
            hexData = hexData & hPer
        End While
        Return hexData
    End Function
    'change a string that is all in hex to regular chars based on the hex value
    'example: <- "00416761696e00" -> yields "..Again.."
    Public Function HexToString(ByVal Data As String) As String
        Try
            Dim sChar As String = ""
            Dim sOut As String = ""
            ' Consumes two hex digits per character; an odd length or a non-hex pair throws inside
            ' the loop and the whole result becomes "00".
            While Data.Length > 0
                'Convert from hex to integer, then to string
                'getting a single character in the string
                sChar = Convert.ToChar(Convert.ToUInt32(Data.Substring(0, 2), 16)).ToString()

                'trimming the original string by removing the first two characters
                Data = Data.Substring(2, Data.Length - 2)
                sOut = sOut & sChar
            End While
            Return sOut
        Catch ex As Exception

            Return "00"
        End Try
      
    End Function
    Public Function HexToInteger(ByVal HexVal As String) As Integer
        ' Keeps only the first four hex digits, then lets VB convert the "&H" string: "1234AB"
        ' becomes "1234", which is 4660.
        While HexVal.Length > 4
            HexVal = HexVal.Remove(HexVal.Length - 1, 1)
        End While
        Return "&H" & HexVal

    End Function

    ''' <summary>
    ''' Pairs display text with a number; ToString returns Text so list controls show the text, and
    ''' it throws if Text is Nothing.
    ''' </summary>
    Friend Class MyObject
        Public Text As String
        Public Value As Int64
        Public Sub New(ByVal text As String, _
            ByVal value As Int64)
            Me.Text = text
            Me.Value = value
        End Sub
        Public Overrides Function ToString() As String
            Return Me.Text.ToString
        End Function
    End Class
    Public Sub OpenPatternsDataset()
        ' An existing file replaces the dataset's contents; otherwise the current, possibly empty,
        ' dataset is written out to create the file.
        If File.Exists(Common.AppPath & "Patterns.xml") Then
            dsP.Clear()
            dsP.ReadXml(Common.AppPath & "Patterns.xml")
        Else
            dsP.WriteXml(Common.AppPath & "Patterns.xml")
        End If

    End Sub
    Public ReadOnly Property PatternsDataset() As dsPatterns
        Get
            Return dsP
        End Get
    End Property
    Public Sub AddDownloadedPattern(ByVal Program As String, ByVal Name As String, ByVal dDate As Date)


        Dim drNew As dsPatterns.dtPatternsRow
        drNew = PatternsDataset.dtPatterns.NewdtPatternsRow
        drNew.Programs = Program
        drNew.Name = Name
        ' Stored as a short date string in the current culture, so the text depends on the
        ' machine's date format.
        drNew._Date = dDate.ToShortDateString()
        PatternsDataset.dtPatterns.AdddtPatternsRow(drNew)
        ' The entire dataset is rewritten on every added row.
        PatternsDataset.WriteXml(Common.AppPath & "Patterns.xml")

    End Sub

    Public Function CheckForLettersNumberSpaces(ByVal StringToCheck As String) As String
        Dim NewString As String
        ' Keeps letters, digits and whitespace in order, dropping punctuation and symbols; if
        ' nothing is kept, NewString was never assigned and Nothing is returned.
        For i As Integer = 0 To StringToCheck.Length - 1
            'checks for letters
            If Char.IsLetter(StringToCheck(i)) Then
                NewString &= StringToCheck(i)
                'checks for whitespace
            ElseIf Char.IsWhiteSpace(StringToCheck(i)) Then
                NewString &= StringToCheck(i)
                'checks for numbers
            ElseIf Char.IsNumber(StringToCheck(i)) Then
                NewString &= StringToCheck(i)
            End If
        Next
        Return NewString

    End Function
    Public Function GetPatternName(ByVal values As System.Collections.ObjectModel.Collection(Of String)) As String
        Dim pName As String = ""
        Dim i As Integer
        Dim x(19) As String
        Dim c As Integer

        ' values must hold at least 20 entries; each is decoded from hex pairs into characters.
        For c = 0 To 19
            x(c) = HexToString(values(c))
        Next

        ' Scans backward and blanks trailing entries whose numeric value is 0 with two spaces,
        ' stopping at the first positive entry or the first that is not a number. For example,
        ' entries ending "4142", "0000", "0000" turn the last two into spaces and stop at "4142",
        ' which decodes to "AB".
        For c = 19 To 0 Step -1
            Try
                If CDbl(values(c)) > 0 Then
                    Exit For
                ElseIf CDbl(values(c)) = 0 Then
                    x(c) = "  "
                End If
            Catch ex As Exception
                Exit For
            End Try
        Next

        For i = 0 To 19
            ' Any part containing a double quote is replaced by two spaces so the name carries no
            ' quote.
            If CType(x(i), String).Contains("""") Then x(i) = "  "
            pName &= x(i)
        Next

        Dim tmpLength As Integer = pName.Length
        ' Periods become spaces, then the name is padded with spaces to at least 40 characters;
        ' longer names are not cut.
        pName = pName.Replace(".", " ")
        i = pName.Length
        While i < 40
            pName &= " "
            i = pName.Length
        End While

        Return pName

    End Function
    Public Function GetUser(ByVal Index As Integer) As String
        ' Indexes 1 to 3 are users and 4 and 5 masters; anything else, including 0, returns
        ' "None".
        Select Case Index
            Case 1
                Return "User #1"
            Case 2
                Return "User #2"
            Case 3
                Return "User #3"
            Case 4
                Return "Master #1"
            Case 5
                Return "Master #2"
            Case Else
                Return "None"
        End Select
    End Function
    Public Function DoPassword(ByVal Title As String) As String
        Dim frm As New PasswordBox(Title)
        ' Modal, so Password is read only after the box closes.
        frm.ShowDialog()
        Return frm.Password

    End Function
    Public Function GotInternet() As Boolean
        Try
            Dim request As HttpWebRequest
            Dim response As HttpWebResponse

            request = WebRequest.Create("http://www.google.com")
            ' GetResponse throws a WebException for failures and error status codes, which the
            ' catches turn into False.
            response = request.GetResponse()

            request.Abort()

            If response.StatusCode = HttpStatusCode.OK Then

                Return True
            End If
        Catch ex As WebException
            Return False
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

End Module

Public Module CommonData

    Public TankA_Volume, TankB_Volume As String
    Public dsP1 As New DataSet
    ''' <summary>
    ''' VB array bounds are upper indexes, so StartStop holds 60 elements, the CPM2A arrays 10 each,
    ''' the F and R arrays 15 and the unprefixed ones 30.
    ''' </summary>
    Public StartStop(59), StartStopCPM2A_1F(9), StartStopCPM2A_2F(9) As Integer
    Public StartStopCPM2A_3F(9), StartStopCPM2A_1R(9), StartStopCPM2A_2R(9) As Integer
    Public StartStopCPM2A_3R(9) As Integer
    Public FStartStop(29), RStartStop(29), FLoads(14), RLoads(14), Loads(29) As Integer
    Public FMicsPerLoad(14), RMicsPerLoad(14), MicsPerLoad(29), BufferSpeed(29) As Integer
    Public FBufferSpeed(14), RBufferSpeed(14), Tank(29), FTank(14), RTank(14) As Integer
    Public FSpeeds(14), RSpeeds(14), Speeds(29), FEndFootage(14), REndFootage(14) As Integer
    Public EndFootage(29) As Integer


    Public Sub MakePattersnDownloadTable()
        ' Tables.Add throws if dsP already has a table named "Patterns", so this can run only once
        ' per dataset; only that table is then written, replacing Patterns.xml.
        Common.dsP.Tables.Add("Patterns")
        Dim tbl As DataTable = Common.dsP.Tables("Patterns")
        tbl.Columns.Add("Programs", GetType(String))
        tbl.Columns.Add("Name", GetType(String))
        tbl.Columns.Add("DownLoad_Date", GetType(Date))
        Common.dsP.Tables("Patterns").WriteXml(Common.AppPath & "Patterns.xml")
    End Sub

End Module
