' Holds the ordered load screens of one oil pattern direction as a chain, where each
' LoadScreenMicsPerLoad row after the first points to the row before it through
' PreviousLoadScreen. Add, AddAt and Edit follow the same steps: validate the request, write the
' row's fields, relink the chain, then check footage against the pattern's Travel (forward) or
' against zero (reverse). They return an empty string on success and a message otherwise. Edit
' also trims later rows that no longer fit. Remove keeps the chain intact when a middle row goes,
' and Finished reports whether the last row has reached the end of travel.
Imports System.Globalization
Imports System.Threading

Namespace Jalmeria
''' <summary>
''' Rows live in CollectionBase's inner List. Row 0 stays fixed in place, because Remove ignores
''' index 0 and AddAt refuses to insert there.
''' </summary>
<Serializable()> _
Public Class PatternLoadScreensMicsPerLoad
    Inherits CollectionBase

    ''' <summary>
    ''' Fixed at construction. It selects forward rules (footage grows toward Travel) or reverse
    ''' rules (footage shrinks toward 0) in Add, AddAt, Edit and Finished.
    ''' </summary>
    Private mDirection As Direction
    ''' <summary>
    ''' Supplies Travel, the end distance that the footage checks compare with, and is handed to
    ''' each new row.
    ''' </summary>
    Private mPattern As PatternMicsPerLoad

    Public Sub New(ByVal direction As Direction, ByVal pattern As PatternMicsPerLoad, ByVal Lang As String)
        ' Changes the UI culture of the whole current thread, not just this collection. A culture
        ' name that CultureInfo does not recognise makes this constructor throw.
        Dim language As New System.Globalization.CultureInfo(Lang)
        SelectedCulture = language
        System.Threading.Thread.CurrentThread.CurrentUICulture = SelectedCulture

        mDirection = direction
        mPattern = pattern
    End Sub

    Public Delegate Sub FieldChangedEventHandler(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean)
    Public Delegate Sub ItemRemovedEventHandler(ByVal index As Integer)
    Public Delegate Sub LoadErrorEventHandler(ByVal description As String, ByVal index As Integer, ByVal code As Integer)

    Public Event FieldChanged As FieldChangedEventHandler
    Public Event ItemRemoved As ItemRemovedEventHandler
    Public Event LoadError As LoadErrorEventHandler

    Default Public ReadOnly Property Item(ByVal Index As Integer) As LoadScreenMicsPerLoad
        Get
            ' Casts straight from the inner list, so an out-of-range index throws. The checks that
            ' read Item(Count - 1) or Item(index - 1) depend on that row existing.
            Return DirectCast(MyBase.List.Item(Index), LoadScreenMicsPerLoad)
        End Get
    End Property

    Public Shadows Sub Remove(ByVal index As Integer)
        ' The first row can never be removed; the call simply returns.
        If index = 0 Then Exit Sub
        If index + 1 = MyBase.List.Count Then
            MyBase.List.RemoveAt(index)
        Else
            ' For a middle row, the following row is first pointed at the row before the removed
            ' one so the chain skips it. For example, removing row 2 of 5 makes row 3's
            ' predecessor row 1.
            Item(index + 1).PreviousLoadScreen = Item(index - 1)
            MyBase.List.RemoveAt(index)
        End If
    End Sub

    Public Function Add() As String
        ' Appends a blank row with no validation and no PreviousLoadScreen link.
        Me.List.Add(New LoadScreenMicsPerLoad(mDirection, mPattern))
        Return ""
    End Function

    Public Function Add(ByVal startBoard As Integer, ByVal stopBoard As Integer, ByVal loads As Integer, ByVal speed As Integer, ByVal EndFootage As Single, ByVal MicsPerLoad As Integer, ByVal BufferSpeed As Integer, ByVal Tank As Integer, ByVal TankText As String) As String
        '***************  DANGER **************  CHANGES TO THIS ROUTINE CAN HAVE HUGE IMPACT ON ALL ADD PROCEDURES
        If mDirection = Direction.Forward Then
            ' A last row ending exactly at Travel means the forward pattern is full.
            If Me.List.Count <> 0 AndAlso Item(Count - 1).EndFootage = mPattern.Travel Then Return "End of pattern reached, can't add more loads"
            ' The board span counts both ends. Start 10 and stop 13 gives 4 and passes, while stop
            ' 12 gives 3 and is refused.
            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"  'Load stream must cross at least 4 boards
            If Me.List.Count = 0 And loads = 0 Then Return "Loads in first forward screen can't be 0"
            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            If Me.List.Count <> 0 AndAlso Item(Count - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            ' An empty list with zero loads has already returned above, so Item(Count - 1) exists
            ' when this check runs.
            If loads = 0 AndAlso EndFootage <= Item(Count - 1).EndFootage Then Return "End footage must be greater than start footage"

            ' The row is appended before the distance check so it can be linked and its EndFootage
            ' read back. If the check fails, the row is removed again.
            Me.List.Add(New LoadScreenMicsPerLoad(mDirection, mPattern))

            Item(Count - 1).Start = startBoard
            Item(Count - 1).Stop = stopBoard
            Item(Count - 1).Loads = loads
            Item(Count - 1).Speed = speed
            Item(Count - 1).EndFootage = EndFootage

            If List.Count > 1 Then Item(Count - 1).PreviousLoadScreen = Item(List.Count - 2)
            ' A zero-load row may end exactly at Travel, but a loaded row may not. With Travel 40
            ' and EndFootage 40, a row with loads 0 is kept and a row with loads 2 is removed.
            If Item(Count - 1).EndFootage > mPattern.Travel Or (Item(Count - 1).EndFootage >= mPattern.Travel And Item(Count - 1).Loads <> 0) Then
                RemoveAt(List.Count - 1)
                Return "You Entered a value that caused the oil pattern distance to be exceeded"
            End If

            ' These fields are written only after the row has passed the distance check.
            Item(Count - 1).MicsPerLoad = MicsPerLoad
            Item(Count - 1).BufferSpeed = BufferSpeed
            Item(Count - 1).Tank = Tank
            Item(Count - 1).TankText = TankText

        Else  'reverse

            ' In reverse, a last row ending at footage 0 means the pattern is used up.
            If Me.List.Count <> 0 AndAlso Item(Count - 1).EndFootage = 0 Then Return "End of pattern reached, can't add more loads"
            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"  'Load stream must cross at least 4 boards
            ' The first reverse row skips this check because the list is still empty.
            If loads = 0 AndAlso List.Count <> 0 AndAlso EndFootage >= Item(Count - 1).EndFootage Then Return "End footage must be smaller than start footage"
            Me.List.Add(New LoadScreenMicsPerLoad(mDirection, mPattern))
            ' The first reverse row is forced to boards 2 to 38 with zero loads, so only speed and
            ' end footage come from the arguments. The board-span check above still uses the
            ' passed boards.
            If List.Count = 1 Then 'first reverse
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
            If List.Count > 1 Then Item(Count - 1).PreviousLoadScreen = Item(List.Count - 2)
            ' The reverse mirror of the forward check: a negative end is refused, and an end of
            ' exactly 0 is allowed only with zero loads.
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

    Public Function AddAt(ByVal index As Integer, ByVal startBoard As Integer, ByVal stopBoard As Integer, ByVal loads As Integer, ByVal speed As Integer, ByVal EndFootage As Single, ByVal MicsPerLoad As Integer, ByVal BufferSpeed As Integer, ByVal Tank As Integer, ByVal TankText As String) As String

        ' The argument is one above the insert slot. AddAt(3, ...) inserts at position 2, after
        ' row 1 and in front of the old row 2. An argument of 1 becomes 0 and is refused.
        index = index - 1
        If mDirection = Direction.Forward Then
            If index = 0 Then Return "Can't add a new first row"
            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"  'Load stream must cross at least 4 boards
            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            ' Item(index - 1) is the row that will precede the new one.
            If Me.List.Count <> 0 AndAlso Item(index - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            If loads = 0 AndAlso EndFootage <= Item(index - 1).EndFootage Then Return "End footage must be greater than start footage"

            List.Insert(index, New LoadScreenMicsPerLoad(mDirection, mPattern))
            Item(index).Start = startBoard
            Item(index).Stop = stopBoard
            Item(index).Loads = loads
            Item(index).Speed = speed
            Item(index).EndFootage = EndFootage
            Item(index).MicsPerLoad = MicsPerLoad
            Item(index).BufferSpeed = BufferSpeed
            Item(index).Tank = Tank
            Item(index).TankText = TankText
            '****Reset previous load screen of next row
            If index + 1 < List.Count Then
                Item(index + 1).PreviousLoadScreen = Item(index)
            End If
            ' The new row's link is set after the next row has been repointed at it, so both sides
            ' of the insert are joined.
            Item(index).PreviousLoadScreen = Item(index - 1)
            '******  Check for errors
            For subscript As Integer = index To List.Count - 1
                ' The new row and every row after it are rechecked because each now follows a
                ' different chain, and the first failure returns its message. Forward rows need a
                ' positive FeetTravel.
                If Item(subscript).FeetTravel <= 0 Then Return "You Entered a value that caused a 0 load to be invalid, row will not be added"
                If Item(subscript).EndFootage >= mPattern.Travel And Item(subscript).Loads <> 0 Then Return "You Entered a value that caused the oil pattern distance to be exceeded, row will not be added"
            Next
        Else  'reverse
            If index = 0 Then Return "Can't add a new first row"
            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"  'Load stream must cross at least 4 boards
            ' In reverse, a zero-load row must end below the row it follows.
            If loads = 0 AndAlso List.Count <> 0 AndAlso EndFootage >= Item(index - 1).EndFootage Then Return "End footage must be smaller than start footage"

            List.Insert(index, New LoadScreenMicsPerLoad(mDirection, mPattern))
            Item(index).Start = startBoard
            Item(index).Stop = stopBoard
            Item(index).Loads = loads
            Item(index).Speed = speed
            Item(index).EndFootage = EndFootage
            Item(index).MicsPerLoad = MicsPerLoad
            Item(index).BufferSpeed = BufferSpeed
            Item(index).Tank = Tank
            Item(index).TankText = TankText
            '****Reset previous load screen of next row
            If index + 1 < List.Count Then
                Item(index + 1).PreviousLoadScreen = Item(index)
            End If
            Item(index).PreviousLoadScreen = Item(index - 1)
            '******  Check for errors
            For subscript As Integer = index To List.Count - 1
                ' Reverse rows need a negative FeetTravel, meaning footage decreasing.
                If Item(subscript).FeetTravel >= 0 Then Return "You Entered a value that caused a 0 load to be invalid, row will not be added"
                If Item(subscript).EndFootage < 0 Or (Item(subscript).EndFootage <= 0 And Item(subscript).Loads <> 0) Then Return "You Entered a value that caused the return distance to be exceeded, row will not be added"
            Next
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Overwrites the row at index in place, then trims later rows that no longer fit. Unlike
    ''' AddAt, index here is the row's own position.
    ''' </summary>
    Public Function Edit(ByVal index As Integer, ByVal startBoard As Integer, ByVal stopBoard As Integer, ByVal loads As Integer, ByVal speed As Integer, ByVal EndFootage As Single, ByVal MicsPerLoad As Integer, ByVal BufferSpeed As Integer, ByVal Tank As Integer, ByVal TankText As String) As String

        If mDirection = Direction.Forward Then
            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"    'Load stream must cross at least 4 boards
            If index = 0 And loads = 0 Then Return "Loads in first forward screen can't be 0"
            If Me.Count <> 0 AndAlso index <> 0 AndAlso Item(index - 1).Loads = 0 And loads <> 0 Then Return "You cannot enter a load value greater than 0 when a previous load value is 0"
            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            ' Compares with the row's own StartFootage rather than with a passed value.
            If loads = 0 AndAlso EndFootage <= Item(index).StartFootage Then Return "End footage must be greater than start footage"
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
            '******  Check for errors
            For subscript As Integer = Count - 1 To index + 1 Step -1
                ' The loop walks backward so each Remove shifts only rows already visited. Remove
                ' relinks the survivor to the row before the removed one.
                If Item(subscript).EndFootage <= Item(subscript).StartFootage Or Item(subscript).EndFootage > mPattern.Travel Then
                    Remove(subscript)
                End If
            Next
            ' Next, trailing rows lying past Travel are trimmed, stopping at the first row from
            ' the end that fits. Remove ignores index 0, so the first row is never dropped.
            For subscript As Integer = Count - 1 To 0 Step -1
                If Item(subscript).EndFootage > mPattern.Travel Or Item(subscript).StartFootage > mPattern.Travel Then
                    Remove(subscript)
                Else
                    Exit For
                End If
            Next

        Else  'reverse
            If stopBoard - startBoard + 1 < 4 Then Return "Load stream must cross at least 4 boards"  'Load stream must cross at least 4 boards
            ' Keeps the first reverse row on loads 0 and boards 2 to 38, as Add creates it.
            If index = 0 And (loads <> 0 Or startBoard <> 2 Or stopBoard <> 38) Then Return "Only speed and End footage can be changed on first reverse load"
            If mPattern.Travel = 0 Then Return "The current pattern distance is invalid"
            If loads = 0 AndAlso Me.Count <> 0 AndAlso EndFootage >= Item(index).StartFootage Then Return "End footage must be smaller than start footage"

            Item(index).Start = startBoard
            Item(index).Stop = stopBoard
            Item(index).Loads = loads
            Item(index).Speed = speed
            Item(index).EndFootage = EndFootage
            Item(index).MicsPerLoad = MicsPerLoad
            Item(index).BufferSpeed = BufferSpeed
            Item(index).Tank = Tank
            Item(index).TankText = TankText

            '****Reset previous load screen of current row
            If Me.Count > 1 Then Item(Me.Count - 1).PreviousLoadScreen = Item(Me.Count - 2)
            '******  Check for errors
            For subscript As Integer = Count - 1 To index + 1 Step -1
                ' Later reverse rows must not end above their start or below 0. The loop walks
                ' backward for the same reason as in the forward branch.
                If Item(subscript).EndFootage > Item(subscript).StartFootage Or Item(subscript).EndFootage < 0 Then
                    Remove(subscript)
                End If
            Next
            If IsNothing(Me) Then Return ""
            Dim j As Integer = -1  'index of cell with start footage = 0
            ' Finds the first row whose start footage is 0. That row and every row after it are
            ' removed, because reverse travel has already ended there. When j is 0, the first row
            ' survives because Remove ignores index 0.
            For subscript As Integer = 0 To Count - 1
                If Item(subscript).StartFootage = 0 Then
                    j = subscript
                    Exit For
                End If
            Next
            If j <> -1 Then
                For subscript As Integer = Count - 1 To j Step -1
                    Remove(subscript)
                Next
            End If
            ' A final loaded row that ends exactly at 0 is dropped, matching the rule in Add.
            If Count > 0 AndAlso (Item(Count - 1).EndFootage = 0 And Item(Count - 1).Loads <> 0) Then Remove(Count - 1)
        End If
        Return ""
    End Function

    '******  Returns true if the screen collection is not empty and end footage for last item  
    '******  is greater or equal to oil ends distance or not filled completely
    Public ReadOnly Property Finished() As Boolean
        Get
            ' A forward pattern with Travel below 10 never counts as finished. With Travel 8, a
            ' last row ending at 8 still yields False.
            If Count = 0 Or (mPattern.Travel < 10 And mDirection = Direction.Forward) Then Return False
            If mDirection = Direction.Forward Then
                Return mPattern.Travel <= Item(Count - 1).EndFootage
            Else
                Return Item(Count - 1).EndFootage <= 0
            End If
        End Get
    End Property

    Private Sub CatchFieldError(ByVal description As String, ByVal index As Integer, ByVal code As Integer)
        ' Passes the description, index and code through unchanged as this collection's LoadError.
        RaiseEvent LoadError(description, index, code)
    End Sub

    Private Sub CatchItemRemoved(ByVal index As Integer)
        ' Passes the index through unchanged as this collection's ItemRemoved.
        RaiseEvent ItemRemoved(index)
    End Sub

End Class
End Namespace
