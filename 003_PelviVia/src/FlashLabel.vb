Imports System.IO.Ports
Imports System.ComponentModel

'''<summary>
''' Flash a label back ground color
'''</summary>
Public Class FlashLabel
    Inherits Label

    ' Toggle ON/OFF
    Dim mTurnOn As Boolean = False
    ' Color 1 to blink
    Dim mBlink1Color As Color = Color.Red
    ' Color 2 to blink
    Dim mBlink2Color As Color = Color.Gainsboro
    ' blink rate
    Dim mBlinkRate As Int32 = 500

    Dim WithEvents mTimer1 As New Timer With {.Interval = mBlinkRate}
    ' Back colour in place before the mouse entered
    Dim mHoverSavedColor As Color
    '''<summary>
    ''' Blink rate
    '''</summary>
    Public Property BlinkRate() As Int32
        Get
            Return mBlinkRate
        End Get
        Set(ByVal value As Int32)
            mBlinkRate = value
            ' Interval is in milliseconds and must be at least 1.
            mTimer1.Interval = mBlinkRate
        End Set
    End Property
    '''<summary>
    ''' Turn ON / OFF
    '''</summary>
    Public Property TurnOn() As Boolean
        Get
            Return mTurnOn
        End Get
        Set(ByVal value As Boolean)
            mTurnOn = value
            mTimer1.Enabled = mTurnOn
        End Set
    End Property
    '''<summary>
    ''' Back Color of control must MATCH one  of the blink colors 
    '''</summary>
    <Description("Back Color of control must MATCH one  of the blink colors ")>
    Public Property Blink1Color() As Color
        Get
            Return mBlink1Color
        End Get
        Set(ByVal value As Color)
            mBlink1Color = value
            ' Makes the back colour match a blink colour so ticks can swap it.
            Me.BackColor = value
        End Set
    End Property
    '''<summary>
    ''' Back Color of control must MATCH one  of the blink colors 
    '''</summary>
    <Description("Back Color of control must MATCH one  of the blink colors ")>
    Public Property Blink2Color() As Color
        Get
            Return mBlink2Color
        End Get
        Set(ByVal value As Color)
            mBlink2Color = value
        End Set
    End Property

    Protected Overridable Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer1.Tick

        ' No flashing on the designer surface.
        If Not Me.DesignMode Then

            If mTurnOn Then
                ' Only a back colour equal to a blink colour is swapped; any other, like Lime
                ' while hovered, halts flashing. Color equality also compares names, so an
                ' ARGB-built red won't match Color.Red.
                Select Case Me.BackColor
                    Case Blink1Color
                        Me.BackColor = Blink2Color
                    Case Blink2Color
                        Me.BackColor = Blink1Color
                End Select

            End If

        End If
    End Sub

    Private Sub FlashLabel_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        mHoverSavedColor = Me.BackColor
        Me.BackColor = Color.Lime
    End Sub

    Private Sub FlashLabel_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        ' Restores the back colour from before the hover, so flashing resumes.
        Me.BackColor = mHoverSavedColor
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then mTimer1.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
