' A vertical slider whose thumb picture box is dragged along a background image, with its Top
' mapped to an integer between Minimum and Maximum. Maximum sits at the top of the track. Dragging
' moves the thumb through MoveSlider(delta), which then calls CalculateSliderValue to derive the
' value and raise both change events. Setting Value, Minimum or Maximum places the thumb through
' MoveSlider() instead, and that path raises no event.
Option Strict Off
Public Class Slider_Control
    Dim _minValue As Integer = 0
    Dim _maxValue As Integer = 100
    Dim _value As Integer = 0
    Dim _tickFrequency As Integer = 10
    Dim _smallChange As Integer = 1
    Dim _dragModeEnabled As Boolean = False
    Dim _startDragPoint As Point
    Event ValueChanged As EventHandler
    Event ValuePercentChanged As EventHandler
    ''' <summary>
    ''' Margin in pixels kept clear at each end of the track. It stays 0 until Load sets it to 3, so
    ''' thumb positions computed before Load use no margin.
    ''' </summary>
    Dim Buffer As Integer = 0
    Event SliderMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
    Event SliderMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)

    Private Sub Slider_Control_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = False
        PicSlider.Height = PicSlider.Image.Height
        PicSlider.Width = PicSlider.Image.Width
        Me.Height = Me.BackgroundImage.Height
        Me.Width = Me.BackgroundImage.Width
        PicSlider.Top = (Me.Width / 2) - (PicSlider.Width / 2)
        Buffer = 3
        MoveSlider()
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
            Exit Sub
        Else
            ' e is relative to the thumb, which moves with each step, so this offset is how far
            ' the thumb must move to stay under the pointer.
            Dim delta As Integer = e.Y - _startDragPoint.Y
            If delta = 0 Then
                Exit Sub
            End If
            MoveSlider(delta)
        End If
    End Sub


    Private Sub picSlider_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicSlider.MouseUp
        _dragModeEnabled = False
        RaiseEvent SliderMouseUp(sender, e)
    End Sub
    ''' <summary>
    ''' Keeps the thumb between Buffer and Height - Buffer. With Buffer 3 and Top 10, a delta of -9
    ''' would give 1, so Top is pinned at 3 instead.
    ''' </summary>
    Private Sub MoveSlider(ByVal delta As Integer)
        If delta < 0 AndAlso PicSlider.Top + delta <= 0 + Buffer Then
            PicSlider.Top = 0 + Buffer
        ElseIf delta > 0 AndAlso PicSlider.Top + (PicSlider.Height + delta) >= Me.Height - Buffer Then
            PicSlider.Top = Me.Height - PicSlider.Height - Buffer
        Else
            PicSlider.Top = PicSlider.Top + delta
        End If
        CalculateSliderValue()
    End Sub


    Private Sub MoveSlider()
        Dim range As Integer = _maxValue - _minValue
        ' Percentage is 1 minus the value's fraction of the range. With Minimum 0, Maximum 100,
        ' value 25, Height 226, thumb 20 and Buffer 3, it is 0.75, and Top becomes 0.75 * 200 + 3
        ' = 153.
        Dim Percentage As Single = Math.Abs((CSng(_value - _minValue) / CSng(range)) - 1)
        PicSlider.Top = (Percentage * (Me.Height - (Buffer * 2) - PicSlider.Height)) + Buffer
    End Sub

    Public Property Value() As Integer
        Get
            Return _value
        End Get
        Set(ByVal Value As Integer)
            ' An out-of-range value is replaced by the current one, which the equality test then
            ' drops, so nothing changes.
            If Value < _minValue OrElse Value > _maxValue Then
                Value = _value
            End If
            If Value = _value Then
                Exit Property
            End If
            _value = Value
            MoveSlider()
        End Set
    End Property
    Public ReadOnly Property PercentValue() As Integer
        Get
            Dim range As Integer = Me.Height - PicSlider.Height - (Buffer * 2)
            Dim Percentage As Single = (PicSlider.Top - Buffer) / range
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
            ' Otherwise only the thumb is repositioned for the new range.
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
        Dim range As Integer = Me.Height - PicSlider.Height - (Buffer * 2)
        ' With the layout above, Top 153 gives 150 / 200 = 0.75, which is inverted to 25 and
        ' yields a value of 25. Rounding to a whole percentage limits values to hundredths of the
        ' range.
        Dim Percentage As Single = (PicSlider.Top - Buffer) / range
        Percentage = Convert.ToInt32(Math.Abs((Percentage * 100) - 100))
        ' Subscribers get the number as the sender argument: the percentage here and the new value
        ' below.
        RaiseEvent ValuePercentChanged(Percentage, New EventArgs)
        _value = (((_maxValue - _minValue) * (Percentage / 100)) + _minValue)
        RaiseEvent ValueChanged(_value, New EventArgs)
    End Sub

    Private Sub Slider_Control_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        PicSlider.Left = (Me.Width / 2) - (PicSlider.Width / 2)
    End Sub

    Private Sub PicSlider_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSlider.Click
    End Sub
End Class
