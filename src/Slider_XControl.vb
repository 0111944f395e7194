''' <summary>
''' A horizontal slider whose thumb's Left maps to an integer between Minimum and Maximum, with
''' Minimum at the left end. Mouse down turns on drag mode. Each move then shifts the thumb by the
''' horizontal offset from the grab point through MoveSlider(delta), which clamps it inside the
''' Buffer margin and calls CalculateSliderValue to derive the value and raise both change events.
''' Setting Value, Minimum or Maximum goes through MoveSlider(), which also recomputes the value and
''' raises the events, but leaves everything untouched while drag mode is on.
''' </summary>
Public Class Slider_XControl
    Dim _minValue As Integer = 0
    Dim _maxValue As Integer = 100
    Dim _value As Integer = 0
    Dim _tickFrequency As Integer = 10
    Dim _smallChange As Integer = 1
    ''' <summary>
    ''' Public, so other code can read or change drag mode. While it is True, MoveSlider() neither
    ''' moves the thumb nor raises events.
    ''' </summary>
    Public _dragModeEnabled As Boolean = False
    Dim _startDragPoint As Point
    Event ValueChanged As EventHandler
    Event ValuePercentChanged As EventHandler
    ''' <summary>
    ''' Stays 0 until Load sets it to 3, so positions computed before Load use no margin.
    ''' </summary>
    Dim Buffer As Integer = 0
    Event SliderMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
    Event SliderMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)

    Private Sub Slider_XControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = False
        PicSlider.Size = PicSlider.Image.Size
        Me.Height = Me.BackgroundImage.Height
        Me.Width = Me.BackgroundImage.Width
        PicSlider.Top = (Me.Height / 2) - (PicSlider.Height / 2)
        Buffer = 3
        ' The thumb starts at the left end, then moves to where Value puts it.
        PicSlider.Left = 0 + Buffer
        MoveSlider()
        Application.DoEvents()
        Me.Visible = True
    End Sub

    Private Sub picSlider_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicSlider.MouseDown
        ' The drag is measured from the point where the thumb was grabbed.
        _dragModeEnabled = True
        _startDragPoint = e.Location
        RaiseEvent SliderMouseDown(sender, e)
    End Sub

    Private Sub picSlider_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicSlider.MouseMove
        If Not _dragModeEnabled Then
        Else
            Dim delta As Integer = e.X - _startDragPoint.X
            If delta = 0 Then
            Else
                MoveSlider(delta)
            End If
        End If
    End Sub


    Private Sub picSlider_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicSlider.MouseUp
        ' SliderMouseUp is raised while drag mode is still on. A handler that sets Value there
        ' changes the stored value but not the thumb position.
        RaiseEvent SliderMouseUp(sender, e)
        _dragModeEnabled = False
    End Sub
    Private Sub MoveSlider(ByVal delta As Integer)
        ' Clamps the thumb between Buffer and Width - Buffer, the same way the opposite edge is
        ' handled below.
        If delta < 0 AndAlso PicSlider.Left + delta <= 0 + Buffer Then
            PicSlider.Left = 0 + Buffer
        ElseIf delta > 0 AndAlso PicSlider.Left + (PicSlider.Width + delta) >= Me.Width - Buffer Then
            PicSlider.Left = Me.Width - PicSlider.Width - Buffer
        Else
            PicSlider.Left = PicSlider.Left + delta
        End If
        CalculateSliderValue()
    End Sub


    Private Sub MoveSlider()
        ' With Maximum equal to Minimum the range would be zero, so the thumb is not moved.
        If _maxValue = _minValue Then
            Exit Sub
        End If
        Dim range As Integer = _maxValue - _minValue
        Dim Percentage As Single = CSng(_value - _minValue) / CSng(range)
        ' During a drag, programmatic changes leave the thumb where the pointer put it.
        If _dragModeEnabled Then
            Exit Sub
        Else
            ' With Minimum 0, Maximum 100, value 25, Width 206, thumb 20 and Buffer 3, Left
            ' becomes 0.25 * 180 + 3 = 48. CalculateSliderValue then re-derives the value from
            ' that position.
            PicSlider.Left = (Percentage * (Me.Width - (Buffer * 2) - PicSlider.Width)) + Buffer
            Me.Refresh()
            CalculateSliderValue()

        End If
    End Sub

    Public Property Value() As Integer
        Get
            Return _value
        End Get
        Set(ByVal Value As Integer)
            ' Out-of-range input only overwrites the parameter, so the stored value and the thumb
            ' stay as they were.
            If Value < _minValue OrElse Value > _maxValue Then
                Value = _minValue
            Else
                If Value = _value Then
                    Exit Property
                End If
                _value = Value
                MoveSlider()
            End If
        End Set
    End Property
    Public ReadOnly Property PercentValue() As Integer
        Get
            ' Leaves out the Buffer margin, so the result can differ slightly from the percentage
            ' CalculateSliderValue raises. It gives 100 with the thumb at Left 0.
            Dim range As Integer = Me.Width - PicSlider.Width
            Dim Percentage As Single = PicSlider.Left / range
            Percentage = Convert.ToInt32(Math.Abs((Percentage * 100) - 100))
            Return Percentage
        End Get
    End Property
    Public Property SmallChange() As Integer
        Get
            Return _smallChange
        End Get
        Set(ByVal Value As Integer)
            _smallChange = Value
            Me.Invalidate()
        End Set
    End Property
    Public Property Maximum() As Integer
        Get
            Return _maxValue
        End Get
        Set(ByVal Value As Integer)
            _maxValue = Value
            ' A new Maximum below the current value pulls the value down through the Value setter.
            ' Otherwise the thumb is repositioned for the new range.
            If _value > _maxValue Then
                Me.Value = _maxValue
            Else
                MoveSlider()
                Me.Invalidate()
            End If
        End Set
    End Property
    Public Property Minimum() As Integer
        Get
            Return _minValue
        End Get
        Set(ByVal Value As Integer)
            _minValue = Value
            If _value < _minValue Then
                Me.Value = _minValue
            Else
                MoveSlider()
                Me.Invalidate()
            End If
        End Set
    End Property
    Private Sub CalculateSliderValue()
        Dim range As Integer = Me.Width - PicSlider.Width - (Buffer * 2)
        ' With Left 48 and the layout above, (48 - 3) / 180 = 0.25, which is inverted to 75.
        ' ValuePercentChanged receives 75 as sender, and the value becomes 100 - 100 * 0.75 = 25.
        ' So the percentage counts from the right end while the value counts from the left.
        Dim Percentage As Single = (PicSlider.Left - Buffer) / range
        Percentage = Convert.ToInt32(Math.Abs((Percentage * 100) - 100))
        RaiseEvent ValuePercentChanged(Percentage, New EventArgs)
        _value = _maxValue - ((_maxValue - _minValue) * (Percentage / 100))
        RaiseEvent ValueChanged(_value, New EventArgs)
    End Sub

    Private Sub Slider_Control_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps the thumb centred vertically when the control is resized.
        PicSlider.Top = (Me.Height / 2) - (PicSlider.Height / 2)
    End Sub
End Class
