Public Enum FinsSerialDataBits
    Seven = 7
    Eight = 8
End Enum

''' <summary>
''' A PLC address and a count: D&lt;n&gt; DM word, H&lt;w&gt; HR word, H&lt;w&gt;.&lt;bb&gt; HR bit, &lt;w&gt;.&lt;bb&gt; CIO
''' bit and &lt;w&gt; CIO word, word and bit numbers in decimal.
''' </summary>
Public Class OmronPlcAddress
    Public Sub New(ByVal address As String, ByVal count As Integer)
        Me.Address = address
        Me.Count = count
        Dim a = If(address, "").Trim.ToUpperInvariant
        Dim area As String = "C"
        If a.StartsWith("D") OrElse a.StartsWith("H") Then
            area = a.Substring(0, 1)
            a = a.Substring(1)
        End If
        Dim parts = a.Split("."c)
        Dim w, b As Integer
        If parts.Length > 2 OrElse Not Integer.TryParse(parts(0), w) OrElse w < 0 OrElse w > &HFFFF _
            OrElse (parts.Length = 2 AndAlso (Not Integer.TryParse(parts(1), b) OrElse b < 0 OrElse b > 15)) _
            OrElse count < 1 Then
            Throw New ArgumentException("Not a PLC address: " & address & " (" & count & ")")
        End If
        IsBit = parts.Length = 2
        If IsBit AndAlso area = "D" Then Throw New ArgumentException("Not a PLC address: " & address)
        Word = w
        Bit = b
        ' Memory area codes: DM word 82, HR word B2 / bit 32, CIO word B0 / bit 30.
        Select Case area
            Case "D" : AreaCode = &H82
            Case "H" : AreaCode = If(IsBit, &H32, &HB2)
            Case Else : AreaCode = If(IsBit, &H30, &HB0)
        End Select
    End Sub

    Public ReadOnly Property Address As String
    Public ReadOnly Property Count As Integer
    Friend ReadOnly Property AreaCode As Byte
    Friend ReadOnly Property Word As Integer
    Friend ReadOnly Property Bit As Integer
    Friend ReadOnly Property IsBit As Boolean

    ''' <summary>The FINS memory address and count: area, word, bit, count.</summary>
    Friend Function GetFinsParameters() As Byte()
        Return New Byte() {AreaCode, CByte(Word >> 8), CByte(Word And &HFF), CByte(Bit), CByte(Count >> 8), CByte(Count And &HFF)}
    End Function
End Class
