' Copies the forward and reverse screen settings of the pattern held in mPattern into the shared
' CommonData arrays, then merges each forward/reverse pair into one combined array. Each
' per-direction function clears its target array, copies the values of the first ScreensUsed
' screens, pads the remaining slots with a fixed default, and returns the last slot. The
' Add...Arrays routines only read the per-direction arrays, so the per-direction functions must
' run first or the combined arrays carry cleared or earlier data. Start/stop values take two slots
' per screen, so their arrays hold 30 entries per direction and 60 combined; the other settings
' hold 15 per direction and 30 combined. SetTankOilVolumeForPattern separately stores the two tank
' volume labels as digit strings.
Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

    'after DM values will be set directly into controller
    Private Function ForwardStartStopDMValueArray(ByVal ScreensUsed As Integer) As Integer
        ' x counts the screens written so far; it is compared with ScreensUsed after each pair so
        ' that padding begins right after the last used screen.
        Dim x As Integer = 0
        ' Clearing all 30 slots first means that if an exception stops the copy partway, the slots
        ' not yet written hold the cleared value rather than values left from an earlier call.
        Array.Clear(CommonData.FStartStop, 0, 30)
        Try
            'forward only starting with Start and stop
            '-------------------------------------------   
            CommonData.FStartStop(0) = mPattern.Forwards(0).Start
            CommonData.FStartStop(1) = 40 - mPattern.Forwards(0).Stop
            x = (x + 1)
            ' With ScreensUsed 1, slots 0 and 1 hold screen 0 and slots 2 to 29 become 2; the
            ' function then returns slot 29, which is 2.
            If x = ScreensUsed Then
                For y As Integer = 2 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            ' The same block repeats for each screen: screen n writes slots 2n and 2n+1, and its
            ' padding loop starts at 2n+2; e.g. ScreensUsed 2 pads slots 4 to 29.
            CommonData.FStartStop(2) = mPattern.Forwards(1).Start
            CommonData.FStartStop(3) = 40 - mPattern.Forwards(1).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 4 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(4) = mPattern.Forwards(2).Start
            CommonData.FStartStop(5) = 40 - mPattern.Forwards(2).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 6 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(6) = mPattern.Forwards(3).Start
            CommonData.FStartStop(7) = 40 - mPattern.Forwards(3).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 8 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(8) = mPattern.Forwards(4).Start
            CommonData.FStartStop(9) = 40 - mPattern.Forwards(4).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 10 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(10) = mPattern.Forwards(5).Start
            CommonData.FStartStop(11) = 40 - mPattern.Forwards(5).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 12 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(12) = mPattern.Forwards(6).Start
            CommonData.FStartStop(13) = 40 - mPattern.Forwards(6).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 14 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(14) = mPattern.Forwards(7).Start
            CommonData.FStartStop(15) = 40 - mPattern.Forwards(7).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 16 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(16) = mPattern.Forwards(8).Start
            CommonData.FStartStop(17) = 40 - mPattern.Forwards(8).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 18 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(18) = mPattern.Forwards(9).Start
            CommonData.FStartStop(19) = 40 - mPattern.Forwards(9).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 20 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(20) = mPattern.Forwards(10).Start
            CommonData.FStartStop(21) = 40 - mPattern.Forwards(10).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 22 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(22) = mPattern.Forwards(11).Start
            CommonData.FStartStop(23) = 40 - mPattern.Forwards(11).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 24 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(24) = mPattern.Forwards(12).Start
            CommonData.FStartStop(25) = 40 - mPattern.Forwards(12).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 26 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(26) = mPattern.Forwards(13).Start
            CommonData.FStartStop(27) = 40 - mPattern.Forwards(13).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 28 To 29 Step 1
                    CommonData.FStartStop(y) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            ' The fifteenth screen fills the last two slots, so this step has no padding loop and
            ' the return value is the converted stop of screen 14.
            CommonData.FStartStop(28) = mPattern.Forwards(14).Start
            CommonData.FStartStop(29) = 40 - mPattern.Forwards(14).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                Return CommonData.FStartStop(29)
            End If
        Catch ex As Exception
        End Try
        ' Reached when ScreensUsed is not between 1 and 15, in which case no early return matches
        ' after all fifteen screens are read, or when reading mPattern.Forwards throws and the
        ' empty Catch swallows the exception, leaving the array partly filled.
        Return 0
    End Function
    ''' <summary>
    ''' Mirrors ForwardStartStopDMValueArray over mPattern.Reverses into CommonData.RStartStop, with
    ''' the same two-slot layout, 40-minus-Stop conversion, padding value 2, return of slot 29 and
    ''' fallback of 0.
    ''' </summary>
    Private Function ReverseStartStopDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        ' Clears all 30 reverse slots before copying, for the same reason as the forward version.
        Array.Clear(CommonData.RStartStop, 0, 30)
        Try
            CommonData.RStartStop(0) = mPattern.Reverses(0).Start
            CommonData.RStartStop(1) = 40 - (mPattern.Reverses(0).Stop)
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 2 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(2) = mPattern.Reverses(1).Start
            CommonData.RStartStop(3) = 40 - mPattern.Reverses(1).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 4 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(4) = mPattern.Reverses(2).Start
            CommonData.RStartStop(5) = 40 - mPattern.Reverses(2).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 6 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(6) = mPattern.Reverses(3).Start
            CommonData.RStartStop(7) = 40 - mPattern.Reverses(3).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 8 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(8) = mPattern.Reverses(4).Start
            CommonData.RStartStop(9) = 40 - mPattern.Reverses(4).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 10 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(10) = mPattern.Reverses(5).Start
            CommonData.RStartStop(11) = 40 - mPattern.Reverses(5).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 12 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(12) = mPattern.Reverses(6).Start
            CommonData.RStartStop(13) = 40 - mPattern.Reverses(6).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 14 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(14) = mPattern.Reverses(7).Start
            CommonData.RStartStop(15) = 40 - mPattern.Reverses(7).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 16 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(16) = mPattern.Reverses(8).Start
            CommonData.RStartStop(17) = 40 - mPattern.Reverses(8).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 18 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(18) = mPattern.Reverses(9).Start
            CommonData.RStartStop(19) = 40 - mPattern.Reverses(9).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 20 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(20) = mPattern.Reverses(10).Start
            CommonData.RStartStop(21) = 40 - mPattern.Reverses(10).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 22 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(22) = mPattern.Reverses(11).Start
            CommonData.RStartStop(23) = 40 - mPattern.Reverses(11).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 24 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(24) = mPattern.Reverses(12).Start
            CommonData.RStartStop(25) = 40 - mPattern.Reverses(12).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 26 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(26) = mPattern.Reverses(13).Start
            CommonData.RStartStop(27) = 40 - mPattern.Reverses(13).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                For y As Integer = 28 To 29 Step 1
                    CommonData.RStartStop(y) = 2
                Next
                Return CommonData.RStartStop(29)
            End If
            CommonData.RStartStop(28) = mPattern.Reverses(14).Start
            CommonData.RStartStop(29) = 40 - mPattern.Reverses(14).Stop
            x = (x + 1)
            If x = ScreensUsed Then
                Return CommonData.RStartStop(29)
            End If
        Catch ex As Exception
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Copies Loads of the first ScreensUsed forward screens into FLoads and zeroes the rest up to
    ''' slot 14, returning slot 14; e.g. ScreensUsed 3 fills slots 0 to 2 from screens 0 to 2, sets
    ''' slots 3 to 14 to 0 and returns 0.
    ''' </summary>
    Private Function ForwardLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FLoads, 0, 15)
        Try
            ' The loop ends only when x equals ScreensUsed, so it relies on ScreensUsed lying
            ' between 0 and the number of forward screens; ScreensUsed 0 skips the loop and leaves
            ' every slot 0.
            While x <> ScreensUsed
                CommonData.FLoads(x) = mPattern.Forwards(x).Loads
                x = x + 1
            End While
            ' If the copy loop throws, control jumps to the Catch, this padding is skipped and the
            ' function returns 0 with only the slots copied before the failure set.
            For y As Integer = x To 14 Step 1
                CommonData.FLoads(y) = 0
            Next
            Return CommonData.FLoads(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Reverse counterpart of ForwardLoadDMValueArray, reading mPattern.Reverses into RLoads with
    ''' the same zero padding and return of slot 14.
    ''' </summary>
    Private Function ReverseLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RLoads, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RLoads(x) = mPattern.Reverses(x).Loads
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.RLoads(y) = 0
            Next
            Return CommonData.RLoads(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Same copy-and-pad scheme for MicsPerLoad; the zero padding is later replaced with
    ''' mPattern.FVPB by AddMicsPerLoadArrays.
    ''' </summary>
    Private Function ForwardMicsPerLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FMicsPerLoad, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.FMicsPerLoad(x) = mPattern.Forwards(x).MicsPerLoad
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.FMicsPerLoad(y) = 0
            Next
            Return CommonData.FMicsPerLoad(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Reverse counterpart for MicsPerLoad, filling RMicsPerLoad from mPattern.Reverses with zero
    ''' padding.
    ''' </summary>
    Private Function ReverseMicsPerLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RMicsPerLoad, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RMicsPerLoad(x) = mPattern.Reverses(x).MicsPerLoad
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.RMicsPerLoad(y) = 0
            Next
            Return CommonData.RMicsPerLoad(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Same copy-and-pad scheme for BufferSpeed; zero padding is later turned into 3 by
    ''' AddBufferSpeedArrays.
    ''' </summary>
    Private Function ForwardBufferSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FBufferSpeed, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.FBufferSpeed(x) = mPattern.Forwards(x).BufferSpeed
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.FBufferSpeed(y) = 0
            Next
            Return CommonData.FBufferSpeed(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Reverse counterpart for BufferSpeed, filling RBufferSpeed from mPattern.Reverses with zero
    ''' padding.
    ''' </summary>
    Private Function ReverseBufferSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RBufferSpeed, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RBufferSpeed(x) = mPattern.Reverses(x).BufferSpeed
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.RBufferSpeed(y) = 0
            Next
            Return CommonData.RBufferSpeed(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Same copy-and-pad scheme for Tank, padding unused slots with 0.
    ''' </summary>
    Private Function ForwardTankDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FTank, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.FTank(x) = mPattern.Forwards(x).Tank
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.FTank(y) = 0
            Next
            Return CommonData.FTank(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Reverse counterpart for Tank, filling RTank from mPattern.Reverses with zero padding.
    ''' </summary>
    Private Function ReverseTankDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RTank, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RTank(x) = mPattern.Reverses(x).Tank
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.RTank(y) = 0
            Next
            Return CommonData.RTank(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Unlike the other settings, unused speed slots are set to 10 instead of 0, so with
    ''' ScreensUsed 4 slots 4 to 14 hold 10 and the function returns 10.
    ''' </summary>
    Private Function ForwardSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FSpeeds, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.FSpeeds(x) = mPattern.Forwards(x).Speed
                x = x + 1
            End While
            ' Padding runs only after a complete copy; if the copy throws, the slots Array.Clear
            ' reset stay 0 rather than 10.
            For y As Integer = x To 14 Step 1
                CommonData.FSpeeds(y) = 10
            Next
            Return CommonData.FSpeeds(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Reverse counterpart for Speed, filling RSpeeds from mPattern.Reverses and also padding
    ''' unused slots with 10.
    ''' </summary>
    Private Function ReverseSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RSpeeds, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RSpeeds(x) = mPattern.Reverses(x).Speed
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.RSpeeds(y) = 10
            Next
            Return CommonData.RSpeeds(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Each end footage is multiplied by 10 before storing, e.g. 12 becomes 120; unused slots take
    ''' mPattern.Travel times 10, so whenever fewer than 15 screens are used the return value is
    ''' Travel times 10.
    ''' </summary>
    Private Function ForwardEndFootageDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FEndFootage, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.FEndFootage(x) = mPattern.Forwards(x).EndFootage * 10
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.FEndFootage(y) = mPattern.Travel * 10
            Next
            Return CommonData.FEndFootage(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Reverse end footage is scaled by 10 like the forward one, but unused slots are padded with 0
    ''' rather than the travel value.
    ''' </summary>
    Private Function ReverseEndFootageDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.REndFootage, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.REndFootage(x) = mPattern.Reverses(x).EndFootage * 10
                x = x + 1
            End While
            For y As Integer = x To 14 Step 1
                CommonData.REndFootage(y) = 0
            Next
            Return CommonData.REndFootage(14)
        Catch ex As Exception
        End Try
        Return 0
    End Function

    'PUTS data together so 0 to 14 is forward 15 to 29 is reverse
    '----------------------------------------------------------------
    Private Sub AddLoadArrays()
        ' Combined slot x above 14 maps to reverse slot x minus 15, e.g. combined slot 17 holds
        ' the loads of reverse screen 2.
        For x As Integer = 0 To 29 Step 1
            If x <= 14 Then
                CommonData.Loads(x) = CommonData.FLoads(x)
            Else
                CommonData.Loads(x) = CommonData.RLoads(x - 15)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Merges the two MicsPerLoad arrays with the same 0 to 14 and 15 to 29 split, then runs a
    ''' second pass over the combined array.
    ''' </summary>
    Private Sub AddMicsPerLoadArrays()
        For x As Integer = 0 To 29 Step 1
            If x <= 14 Then
                CommonData.MicsPerLoad(x) = CommonData.FMicsPerLoad(x)
            Else
                CommonData.MicsPerLoad(x) = CommonData.RMicsPerLoad(x - 15)
            End If
        Next
        ' Every zero in all 30 combined slots becomes mPattern.FVPB, which covers both padded
        ' slots and any screen whose own value is 0, in either direction.
        For x As Integer = 0 To 29 Step 1
            If CommonData.MicsPerLoad(x) = 0 Then
                CommonData.MicsPerLoad(x) = mPattern.FVPB
            End If
        Next
    End Sub

    ''' <summary>
    ''' Merges the two BufferSpeed arrays with the forward/reverse split used by the other merges.
    ''' </summary>
    Private Sub AddBufferSpeedArrays()
        For x As Integer = 0 To 29 Step 1
            If x <= 14 Then
                CommonData.BufferSpeed(x) = CommonData.FBufferSpeed(x)
            Else
                CommonData.BufferSpeed(x) = CommonData.RBufferSpeed(x - 15)
            End If
        Next
        ' Every zero becomes 3, whether it came from padding or from a screen set to 0, in both
        ' halves of the combined array.
        For x As Integer = 0 To 29 Step 1
            If CommonData.BufferSpeed(x) = 0 Then
                CommonData.BufferSpeed(x) = 3
            End If
        Next
    End Sub

    ''' <summary>
    ''' Merges FTank and RTank into Tank using the same forward/reverse split.
    ''' </summary>
    Private Sub AddTankArrays()
        For x As Integer = 0 To 29 Step 1
            If x <= 14 Then
                CommonData.Tank(x) = CommonData.FTank(x)
            Else
                CommonData.Tank(x) = CommonData.RTank(x - 15)
            End If
        Next
        For x As Integer = 0 To 29 Step 1
            If CommonData.Tank(x) = 0 Then
                CommonData.Tank(x) = 0
            End If
        Next
    End Sub
    ''' <summary>
    ''' Speeds are merged with no substitution, so the padded slots keep the value 10 set by the
    ''' per-direction functions.
    ''' </summary>
    Private Sub AddSpeedArrays()
        For x As Integer = 0 To 29 Step 1
            If x <= 14 Then
                CommonData.Speeds(x) = CommonData.FSpeeds(x)
            Else
                CommonData.Speeds(x) = CommonData.RSpeeds(x - 15)
            End If
        Next
    End Sub
    ''' <summary>
    ''' End footage is merged as stored, so forward padding keeps Travel times 10 while reverse
    ''' padding stays 0.
    ''' </summary>
    Private Sub AddEndFootageArrays()
        For x As Integer = 0 To 29 Step 1
            If x <= 14 Then
                CommonData.EndFootage(x) = CommonData.FEndFootage(x)
            Else
                CommonData.EndFootage(x) = CommonData.REndFootage(x - 15)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Start/stop pairs need twice the width: forward slots 0 to 29 and reverse slots 30 to 59;
    ''' e.g. combined slot 33 holds RStartStop(3), the converted stop of reverse screen 1.
    ''' </summary>
    Private Sub AddStartStopArrays()
        For x As Integer = 0 To 59 Step 1
            If x <= 29 Then
                CommonData.StartStop(x) = CommonData.FStartStop(x)
            Else
                CommonData.StartStop(x) = CommonData.RStartStop(x - 30)
            End If
        Next
    End Sub

    Private Sub SetTankOilVolumeForPattern()
        ' FormatNumber rounds the label to two decimals with digit grouping off, so no group
        ' separator ends up in the string; label text that is not numeric makes FormatNumber
        ' throw, and nothing here catches it.
        Dim strTankAVoume As String = FormatNumber(lblTankAVol.Text, 2, , , TriState.False)
        Dim strTankBVoume As String = FormatNumber(lblTankBVol.Text, 2, , , TriState.False)
        ' Removing the current culture's decimal separator turns the two-decimal string into the
        ' volume times 100 as digits; with a period separator "12.5" becomes "12.50" and then
        ' "1250".
        CommonData.TankA_Volume = strTankAVoume.Replace(System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, "")
        CommonData.TankB_Volume = strTankBVoume.Replace(System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, "")
    End Sub

End Class
