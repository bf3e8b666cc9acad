Imports OmronDriver.Common

''' <summary>The 10-byte FINS header: ICF RSV GCT DNA DA1 DA2 SNA SA1 SA2 SID.</summary>
Friend Class FinsHeader
    Public ICF As Byte = &H80
    Public RSV As Byte
    Public GCT As Byte = 2
    Public DNA As Byte
    Public DA1 As Byte
    Public DA2 As Byte
    Public SNA As Byte
    Public SA1 As Byte
    Public SA2 As Byte
    Public ServiceId As Byte

    Public Function GetBytes() As Byte()
        Return New Byte() {ICF, RSV, GCT, DNA, DA1, DA2, SNA, SA1, SA2, ServiceId}
    End Function
End Class

''' <summary>
''' A FINS frame: the header, then Body, which is MRC SRC and the parameters of a command or
''' MRC SRC, the end code and the data of a response.
''' </summary>
Friend Class FINSFrame
    Public ReadOnly Header As New FinsHeader
    Public Body() As Byte

    Public Sub New(ByVal body() As Byte)
        Me.Body = body
    End Sub

    Public Sub New(ByVal data() As Byte, ByVal start As Integer, ByVal length As Integer)
        If length < 10 Then Throw New PlcDriverException("FINS frame too short")
        With Header
            .ICF = data(start) : .RSV = data(start + 1) : .GCT = data(start + 2)
            .DNA = data(start + 3) : .DA1 = data(start + 4) : .DA2 = data(start + 5)
            .SNA = data(start + 6) : .SA1 = data(start + 7) : .SA2 = data(start + 8)
            .ServiceId = data(start + 9)
        End With
        Body = New Byte(length - 11) {}
        Array.Copy(data, start + 10, Body, 0, Body.Length)
    End Sub

    Public Function GetByteStream() As Byte()
        Return Header.GetBytes.Concat(Body).ToArray
    End Function
End Class

Friend Enum FinsTcpCommand
    ''' <summary>The server's reply to the node address request (command 0) that opens the link.</summary>
    CONNECT = 1
End Enum

''' <summary>A FINS/TCP message: "FINS", length (of what follows it), command, error code, then the FINS frame.</summary>
Friend Class FinsTCPFrame
    Private ReadOnly m_Bytes() As Byte

    Public Sub New(ByVal command As Integer, ByVal frame As FINSFrame)
        Dim f = frame.GetByteStream
        m_Bytes = New Byte(15 + f.Length) {}
        Text.Encoding.ASCII.GetBytes("FINS").CopyTo(m_Bytes, 0)
        Put(4, 8 + f.Length)
        Put(8, command)
        f.CopyTo(m_Bytes, 16)
        CommandCode = command
        Me.FINSFrame = frame
    End Sub

    Public Sub New(ByVal data() As Byte, ByVal start As Integer, ByVal length As Integer)
        m_Bytes = New Byte(length - 1) {}
        Array.Copy(data, start, m_Bytes, 0, length)
        CommandCode = GetInt(8)
        ErrorCode = GetInt(12)
        If CommandCode = 2 AndAlso length >= 26 Then Me.FINSFrame = New FINSFrame(m_Bytes, 16, length - 16)
    End Sub

    Public ReadOnly Property CommandCode As Integer
    Public ReadOnly Property ErrorCode As Integer
    Public ReadOnly Property FINSFrame As FINSFrame

    Public Function GetByteStream() As Byte()
        Return m_Bytes
    End Function

    Private Sub Put(ByVal index As Integer, ByVal value As Integer)
        For i = 0 To 3
            m_Bytes(index + i) = CByte((value >> (24 - 8 * i)) And &HFF)
        Next
    End Sub

    Private Function GetInt(ByVal index As Integer) As Integer
        If m_Bytes.Length < index + 4 Then Return -1
        Return (CInt(m_Bytes(index)) << 24) Or (CInt(m_Bytes(index + 1)) << 16) Or (CInt(m_Bytes(index + 2)) << 8) Or m_Bytes(index + 3)
    End Function
End Class
