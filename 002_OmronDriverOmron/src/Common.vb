Imports System.Collections.ObjectModel
Imports System.Net.Sockets
Imports System.Threading

Namespace Global.OmronDriver.Common

    ''' <summary>
    ''' A reply from the PLC: PlcAddress is the address string exactly as the caller gave it, and
    ''' Values holds one string per word (4 hex digits with TreatDataAsHex) or per bit ("0"/"1").
    ''' </summary>
    Public Class PlcComEventArgs
        Inherits EventArgs

        Private ReadOnly m_Values As New Collection(Of String)

        ''' <summary>A raw FINS response (header, MRC, SRC, end code, data) as the TCP layer receives it.</summary>
        Friend Sub New(ByVal rawData() As Byte, ByVal plcAddress As String, ByVal transactionNumber As Byte)
            Me.RawData = rawData
            Me.PlcAddress = plcAddress
            Me.TransactionNumber = transactionNumber
        End Sub

        Friend Sub New(ByVal plcAddress As String, ByVal values As IEnumerable(Of String))
            Me.PlcAddress = plcAddress
            For Each v In values
                m_Values.Add(v)
            Next
        End Sub

        Public ReadOnly Property PlcAddress As String

        Public ReadOnly Property Values As Collection(Of String)
            Get
                Return m_Values
            End Get
        End Property

        Friend ReadOnly Property RawData As Byte()
        Friend ReadOnly Property TransactionNumber As Byte
    End Class

    Public Class PlcComErrorEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal errorId As Integer, ByVal message As String)
            Me.ErrorId = errorId
            Me.ErrorMessage = message
        End Sub

        ''' <summary>An error reply of the TCP layer: errorCode is the error code of its header.</summary>
        Friend Sub New(ByVal errorCode As Byte, ByVal message As String, ByVal transactionNumber As Byte)
            Me.ErrorId = errorCode
            Me.ErrorMessage = If(message, "FINS/TCP error reply")
            Me.TransactionNumber = transactionNumber
        End Sub

        Public ReadOnly Property ErrorMessage As String
        Friend ReadOnly Property ErrorId As Integer
        Friend ReadOnly Property TransactionNumber As Byte
    End Class

    Friend Class PlcDriverException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>The buffer of one pending socket receive.</summary>
    Friend Class TcpStateObject
        Public data() As Byte = New Byte(8207) {}
        Public CurrentIndex As Integer
        Public WorkSocket As Socket
    End Class

    ''' <summary>A timer that Start (re)arms with its interval and Pause stops.</summary>
    Friend Class RestartableTimer
        Private ReadOnly m_Timer As Timer
        Private ReadOnly m_Interval As Integer

        Public Sub New(ByVal callback As TimerCallback, ByVal interval As Integer)
            m_Interval = interval
            m_Timer = New Timer(callback, Nothing, Timeout.Infinite, Timeout.Infinite)
        End Sub

        Public Sub Start()
            m_Timer.Change(m_Interval, m_Interval)
        End Sub

        Public Sub Pause()
            m_Timer.Change(Timeout.Infinite, Timeout.Infinite)
        End Sub
    End Class

End Namespace
