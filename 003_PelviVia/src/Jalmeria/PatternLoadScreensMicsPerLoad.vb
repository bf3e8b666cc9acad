' Keeps an ordered list of oil-pattern load screens for one travel direction and checks each
' change before it is kept. Every call that adds, inserts or edits a screen returns an empty
' string when the change is accepted, or a message saying why it was refused. Each screen after
' the first is linked to the screen before it through PreviousLoadScreen, and the Add, AddAt, Edit
' and Remove methods all rebuild those links. Forward screens must advance toward the pattern's
' Travel distance, reverse screens must count back toward zero, and Finished reports when the last
' screen reaches that end.
Namespace Jalmeria
<Serializable()> Public Class PatternLoadScreensMicsPerLoad
    Inherits CollectionBase

    ''' <summary>
    ''' Chooses between the forward rules and the reverse rules in every method, and is passed to
    ''' each new screen.
    ''' </summary>
    Private mDirection As MachineFunctions.Direction
    ''' <summary>
    ''' Supplies Travel, the length every forward end footage is checked against; it is also passed
    ''' to each new screen.
    ''' </summary>
    Private mPattern As PatternMicsPerLoad

    Sub New(ByVal direction As MachineFunctions.Direction, ByVal pattern As PatternMicsPerLoad, ByVal Lang As String)
        mDirection = direction
        mPattern = pattern
     End Sub
    Public Event FieldChanged(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean)
    Public Event ItemRemoved(ByVal index As Integer)
    Public Event LoadError(ByVal description As String, ByVal index As Integer, ByVal code As Integer)

    ''' <summary>
    ''' Casts the untyped CollectionBase entry back to a screen; an index outside 0 to Count-1
    ''' throws.
    ''' </summary>
    Default ReadOnly Property Item(ByVal Index As Integer) As LoadScreenMicsPerLoad
        Get
            Return CType(List(Index), LoadScreenMicsPerLoad)
        End Get
    End Property


    ''' <summary>
    ''' Index 0 is never removed. Removing a middle screen first links the next screen to the one
    ''' before, so the chain has no gap.
    ''' </summary>
    Public Sub Remove(ByVal index As Integer)
        If index <> 0 Then
            If index + 1 = List.Count Then
                List.RemoveAt(index)
            Else
                Me.Item(index + 1).PreviousLoadScreen = Me.Item(index - 1)
                List.RemoveAt(index)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends a screen with no checks and no link to the one before it.
    ''' </summary>
    Public Function Add() As String
        Dim NewLoadScreen As New LoadScreenMicsPerLoad(mDirection, mPattern)
        List.Add(NewLoadScreen)
        Return ""
    End Function
    ''' <summary>
    ''' Forward example with Travel 40: the last screen ends at 30. A new end of 42 is appended and
    ''' then removed again by the distance check. An end of 40 with loads 3 is also refused, but an
    ''' end of 40 with loads 0 is kept, and that makes Finished true.
    ''' </summary>
    Public Function Add(ByVal startBoard As Integer, ByVal stopBoard As Integer, ByVal loads As Integer, ByVal speed As Integer,
                        ByVal EndFootage As Single, ByVal MicsPerLoad As Integer, ByVal BufferSpeed As Integer,
                        ByVal Tank As Integer, ByVal TankText As String) As String


        If mDirection = MachineFunctions.Direction.Forward Then

            If List.Count <> 0 Then
                ' Once the last screen ends exactly at Travel the pattern is complete, so nothing
                ' more can be appended.
                If Item(Count - 1).EndFootage = mPattern.Travel Then Return "End of pattern reached, can't add more loads"
            End If

            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"
            If List.Count = 0 And loads = 0 Then Return "Loads in first forward screen can't be 0"
            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            ' A screen with zero loads may only be followed by other zero-load screens.
            If List.Count <> 0 AndAlso Item(Count - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            If loads = 0 Then
                If EndFootage <= Item(Count - 1).EndFootage Then Return "End footage must be greater than start footage"
            End If

            ' The screen is appended before the distance check because that check runs on the
            ' linked screen. If the check fails, the screen is taken off again.
            Me.List.Add(New LoadScreenMicsPerLoad(mDirection, mPattern))
            Item(Count - 1).Start = startBoard
            Item(Count - 1).Stop = stopBoard
            Item(Count - 1).Loads = loads
            Item(Count - 1).Speed = speed
            Item(Count - 1).EndFootage = EndFootage

            If List.Count > 1 Then
                Item(Count - 1).PreviousLoadScreen = Item(List.Count - 2)
            End If

            ' Going past Travel is always refused. Reaching Travel exactly is allowed only when
            ' loads is 0.
            If Item(Count - 1).EndFootage > mPattern.Travel Or Item(Count - 1).EndFootage >= mPattern.Travel And Item(Count - 1).Loads <> 0 Then

                RemoveAt(List.Count - 1)
                Return "You Entered a value that caused the oil pattern distance to be exceeded"

            End If

            ' These values are only set after the screen has passed the distance check.
            Item(Count - 1).MicsPerLoad = MicsPerLoad
            Item(Count - 1).BufferSpeed = BufferSpeed
            Item(Count - 1).Tank = Tank
            Item(Count - 1).TankText = TankText

        Else

            If List.Count <> 0 Then
                ' In reverse, a last screen that ends at 0 means the pattern is back at the start.
                If Item(Count - 1).EndFootage = 0 Then Return "End of pattern reached, can't add more loads"
            End If

            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"
            If loads = 0 And List.Count <> 0 Then
                If EndFootage >= Item(Count - 1).EndFootage Then Return "End footage must be smaller than start footage"
            End If

            Me.List.Add(New LoadScreenMicsPerLoad(mDirection, mPattern))

            ' The first reverse screen always covers boards 2 to 38 with no loads. Only its speed
            ' and end footage come from the caller.
            If List.Count = 1 Then
                'first reverse load screen values are the complete bottom
                Item(Count - 1).Start = 2
                Item(Count - 1).Stop = 38
                Item(Count - 1).Loads = 0
                Item(Count - 1).Speed = speed
                Item(Count - 1).EndFootage = EndFootage
            Else
                Item(Count - 1).Start = startBoard
                Item(Count - 1).Stop = stopBoard
                Item(Count - 1).Loads = loads
                Item(Count - 1).Speed = speed
                Item(Count - 1).EndFootage = EndFootage
            End If

            If List.Count > 1 Then
                Item(Count - 1).PreviousLoadScreen = Item(List.Count - 2)
            End If

            ' Mirrors the forward check: below 0 is refused, and exactly 0 is allowed only with
            ' loads 0.
            If Item(Count - 1).EndFootage < 0 Or (Item(Count - 1).EndFootage <= 0 And Item(Count - 1).Loads <> 0) Then

                List.RemoveAt(List.Count - 1)
                Return "You entered a value that caused the reverse distance to be less than 0"

            End If

            Item(Count - 1).MicsPerLoad = MicsPerLoad
            Item(Count - 1).BufferSpeed = BufferSpeed
            Item(Count - 1).Tank = Tank
            Item(Count - 1).TankText = TankText

        End If

        Return ""
    End Function
    Public Function AddAt(ByVal index As Integer, ByVal startBoard As Integer, ByVal stopBoard As Integer, ByVal loads As Integer, ByVal speed As Integer,
                        ByVal EndFootage As Single, ByVal MicsPerLoad As Integer, ByVal BufferSpeed As Integer,
                          ByVal Tank As Integer, ByVal TankText As String) As String

        ' The calling table counts rows from 1, so row 2 becomes list position 1.
        index = index - 1 'for some reason the tables index is starting with 1

        If mDirection = MachineFunctions.Direction.Forward Then
            ' Inserting at position 0 would replace the first screen, whose rules Add enforces.
            If index = 0 Then Return "Can't add a new first row"
            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"
            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"

            ' Compares against the screen that will sit before the new one, not against the last
            ' screen.
            If List.Count <> 0 AndAlso Item(index - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            If loads = 0 Then
                If EndFootage <= Item(index - 1).EndFootage Then Return "End footage must be greater than start footage"
            End If

            ' Inserting moves the old screen at this position to index+1. The two link assignments
            ' below make that screen point to the new one and the new one point to its
            ' predecessor.
            Me.List.Insert(index, New LoadScreenMicsPerLoad(mDirection, mPattern))
            Item(index).Start = startBoard
            Item(index).Stop = stopBoard
            Item(index).Loads = loads
            Item(index).Speed = speed
            Item(index).EndFootage = EndFootage
            Item(index).MicsPerLoad = MicsPerLoad
            Item(index).BufferSpeed = BufferSpeed
            Item(index).Tank = Tank
            Item(index).TankText = TankText

            If index + 1 < List.Count Then
                Item(index + 1).PreviousLoadScreen = Item(index)
            End If
            Item(index).PreviousLoadScreen = Item(index - 1)

            ' Checks the new screen and every screen after it, because their StartFootage and
            ' FeetTravel follow the new links. The loop returns the first problem it finds.
            For i As Integer = index To List.Count - 1
                If Item(i).FeetTravel <= 0 Then Return "You Entered a value that caused a 0 load to be invalid, row will not be added"
                If Item(i).EndFootage >= mPattern.Travel And Item(i).Loads <> 0 Then Return "You Entered a value that caused the oil pattern distance to be exceeded, row will not be added"
            Next

        Else

            If index = 0 Then Return "Can't add a new first row"
            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"

            If loads = 0 And List.Count <> 0 Then
                If EndFootage >= Item(index - 1).EndFootage Then Return "End footage must be smaller than start footage"
            End If

            Me.List.Insert(index, New LoadScreenMicsPerLoad(mDirection, mPattern))
            Item(index).Start = startBoard
            Item(index).Stop = stopBoard
            Item(index).Loads = loads
            Item(index).Speed = speed
            Item(index).EndFootage = EndFootage
            Item(index).MicsPerLoad = MicsPerLoad
            Item(index).BufferSpeed = BufferSpeed
            Item(index).Tank = Tank
            Item(index).TankText = TankText

            If index + 1 < List.Count Then
                Item(index + 1).PreviousLoadScreen = Item(index)
            End If
            Item(index).PreviousLoadScreen = Item(index - 1)

            ' In reverse, each screen from the new one onward must show a negative FeetTravel.
            For i As Integer = index To List.Count - 1
                'base on the assumption that loads are always 0 in first reverse load screen

                If Item(i).FeetTravel >= 0 Then Return "You Entered a value that caused a 0 load to be invalid, row will not be added"
                If Item(i).EndFootage < 0 Or (Item(i).EndFootage <= 0 And Item(i).Loads <> 0) Then Return "You Entered a value that caused the return distance to be exceeded, row will not be added"
            Next

        End If

        Return ""
    End Function
    ''' <summary>
    ''' Edits the screen at index in place, then removes later screens that no longer fit. Unlike
    ''' AddAt, index here is already zero-based.
    ''' </summary>
    Public Function Edit(ByVal index As Integer, ByVal startBoard As Integer, ByVal stopBoard As Integer, ByVal loads As Integer, ByVal speed As Integer,
                         ByVal EndFootage As Single, ByVal MicsPerLoad As Integer, ByVal BufferSpeed As Integer,
                         ByVal Tank As Integer, ByVal TankText As String) As String

        If mDirection = MachineFunctions.Direction.Forward Then
            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"
            If index = 0 And loads = 0 Then Return "Loads in first forward screen can't be 0"
            ' The index <> 0 guard keeps Item(index - 1) in range when the first screen is edited.
            If Count <> 0 AndAlso index <> 0 AndAlso Item(index - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            If loads = 0 Then
                ' Compares against this screen's own StartFootage, which comes from the screen
                ' before it.
                If EndFootage <= Item(index).StartFootage Then Return "End footage must be greater than start footage"
            End If
            If EndFootage > mPattern.Travel Then Return "You Entered a value that caused the oil pattern distance to be exceeded"

            Item(index).Start = startBoard
            Item(index).Stop = stopBoard
            Item(index).Loads = loads
            Item(index).Speed = speed
            Item(index).EndFootage = EndFootage
            Item(index).MicsPerLoad = MicsPerLoad
            Item(index).BufferSpeed = BufferSpeed
            Item(index).Tank = Tank
            Item(index).TankText = TankText

            ' Walks backward because Remove shifts later items down. Example: after shortening
            ' screen 1 so that screen 3 now ends before it starts, screen 3 is removed and screen
            ' 4 is relinked to screen 2.
            For i As Integer = Count - 1 To index + 1 Step -1
                If Item(i).EndFootage <= Item(i).StartFootage Or Item(i).EndFootage > mPattern.Travel Then
                    Remove(i)
                End If
            Next

            ' Trims from the tail any screens that start or end past Travel, and stops at the
            ' first screen that fits.
            For i As Integer = Count - 1 To 0 Step -1
                If Item(i).EndFootage > mPattern.Travel Or Item(i).StartFootage > mPattern.Travel Then
                    Remove(i)
                Else
                    Exit For
                End If
            Next
        Else

            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"

            'no matter what anyone tries, the user can only change the speed and end footage on the bottom, not the first screen for reverse
            If index = 0 And (loads <> 0 Or startBoard <> 2 Or stopBoard <> 38) Then Return "Only speed and End footage can be changed on first reverse load"
            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            If loads = 0 And Count <> 0 Then
                If EndFootage >= Item(index).StartFootage Then Return "End footage must be smaller than start footage"
            End If

            Item(index).Start = startBoard
            Item(index).Stop = stopBoard
            Item(index).Loads = loads
            Item(index).Speed = speed
            Item(index).EndFootage = EndFootage
            Item(index).MicsPerLoad = MicsPerLoad
            Item(index).BufferSpeed = BufferSpeed
            Item(index).Tank = Tank
            Item(index).TankText = TankText

            ' Relinks only the last screen to the one before it. Middle links are left as they
            ' were.
            If Count > 1 Then
                Item(Count - 1).PreviousLoadScreen = Item(Count - 2)
            End If

            ' In reverse, a later screen is invalid if it ends above its start or below zero. It
            ' is removed from the back so indexes stay valid.
            For i As Integer = Count - 1 To index + 1 Step -1
                If Item(i).EndFootage > Item(i).StartFootage Or Item(i).EndFootage < 0 Then
                    Remove(i)
                End If
            Next

            If IsNothing(Me) Then Return "" 'in case pattern had returned to bottom and pause pressed

            ' A screen starting at 0 has nothing left to cover, so it and every screen after it
            ' are removed. Remove skips index 0, so the first screen stays.
            Dim foundIndex As Integer = -1 'find if there is a screen with a 0 start footage
            For i As Integer = 0 To Count - 1 Step 1
                If Item(i).StartFootage = 0 Then
                    foundIndex = i
                    Exit For
                End If
            Next

            If foundIndex <> -1 Then
                For i As Integer = Count - 1 To foundIndex Step -1
                    Remove(i)
                Next

            End If

            ' A last screen ending at 0 while still carrying loads breaks the rule from Add, so it
            ' is dropped.
            If Count > 0 AndAlso (Item(Count - 1).EndFootage = 0 And Item(Count - 1).Loads <> 0) Then Remove(Count - 1)

        End If
        Return  ""
    End Function
    ''' <summary>
    ''' Changes only the tank fields. It runs no checks and has no effect on footage or links.
    ''' </summary>
    Public Function EditTank(ByVal index As Integer, ByVal Tank As Integer, ByVal TankText As String) As String
        If mDirection = MachineFunctions.Direction.Forward Then
            Item(index).Tank = Tank
            Item(index).TankText = TankText
        Else
            Item(index).Tank = Tank
            Item(index).TankText = TankText
        End If
        Return  ""
    End Function

    ''' <summary>
    ''' Example: forward with Travel 40 and a last end of 40 gives True. With Travel 8, a forward
    ''' list is never finished.
    ''' </summary>
    Public ReadOnly Property Finished() As Boolean
        Get
            If Count = 0 Or (mPattern.Travel < 10 And mDirection = MachineFunctions.Direction.Forward) Then
                Return False
            Else
                If mDirection = MachineFunctions.Direction.Forward Then
                    Return (mPattern.Travel <= Item(Count - 1).EndFootage)
                Else
                    Return (Item(Count - 1).EndFootage <= 0)
                End If
            End If
        End Get

    End Property

    ''' <summary>
    ''' Passes a screen's error on to listeners as LoadError, without changing it.
    ''' </summary>
    Private Sub CatchFieldError(ByVal description As String, ByVal index As Integer, ByVal code As Integer)
        RaiseEvent LoadError(description, index, code)
    End Sub

    ''' <summary>
    ''' Passes a screen's removal index on to listeners as ItemRemoved.
    ''' </summary>
    Private Sub CatchItemRemoved(ByVal index As Integer)
        RaiseEvent ItemRemoved(index)

    End Sub
End Class
End Namespace
