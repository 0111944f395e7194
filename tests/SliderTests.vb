''' <summary>
''' The sliders on a window of their own, with ranges that do not start at zero.
''' </summary>
Public Class SliderTests
    ''' <summary>
    ''' Shows the slider on its own form with the given track image and pumps once so layout has run
    ''' before thumb positions are read.
    ''' </summary>
    Private Function Shown(ByVal Slider As UserControl, ByVal Track As Bitmap) As Form
        Slider.BackgroundImage = Track
        Dim Host As New Form
        Host.Controls.Add(Slider)
        Host.Show()
        Pump(50)
        Return Host
    End Function

    <Fact>
    Public Sub VerticalSliderWithANegativeMinimumPlacesAndReadsTheThumb()
        Dim Slider As New Slider_Control With {.Minimum = -50, .Maximum = 50, .Value = 25}
        Using Host As Form = Shown(Slider, New Bitmap(12, 82))
            ' 25 lies a quarter of the 100-wide range below the maximum, and the thumb is expected
            ' 20 pixels from the top of the 82-pixel track.
            Assert.Equal(20, Slider.PicSlider.Top)
            ' A 200-pixel drag down, well past the end, must pin the value at the negative
            ' minimum.
            Drag(Slider.PicSlider, New Point(2, 2), New Size(0, 200))
            Assert.Equal(-50, Slider.Value)
        End Using
    End Sub

    <Fact>
    Public Sub HorizontalSliderWithAMinimumPlacesAndReadsTheThumb()
        Dim Slider As New Slider_XControl With {.Minimum = 10, .Maximum = 110, .Value = 60}
        Using Host As Form = Shown(Slider, New Bitmap(156, 11))
            ' 60 is halfway from 10 to 110 and is expected at 72 pixels on the 156-pixel track;
            ' 35, a quarter of the way, at 37; a 300-pixel drag right clamps at 110.
            Assert.Equal(72, Slider.PicSlider.Left)
            Slider.Value = 35
            Assert.Equal(37, Slider.PicSlider.Left)
            Drag(Slider.PicSlider, New Point(2, 2), New Size(300, 0))
            Assert.Equal(110, Slider.Value)
        End Using
    End Sub
End Class
