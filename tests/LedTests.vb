Imports CalnoVex

Public Class LedTests
    <Fact>
    Public Sub ValueCopiesOnOrOffColoursIntoGradient()
        Dim led As New LED With {.OnGradiantStartColor = Color.Lime, .OnGradiantEndColor = Color.Green,
                                 .OffGradiantStartColor = Color.Gray, .OffGradiantEndColor = Color.Black}
        ' Setting Value to True should copy both On colours into GradiantOptions, as the start and
        ' end asserts check.
        led.Value = True
        Assert.Equal(Color.Lime, led.GradiantOptions.StartColor)
        Assert.Equal(Color.Green, led.GradiantOptions.EndColor)
        ' Switching back to False should replace them with the Off colours, so the gradient
        ' follows each change of Value.
        led.Value = False
        Assert.Equal(Color.Gray, led.GradiantOptions.StartColor)
        Assert.Equal(Color.Black, led.GradiantOptions.EndColor)
    End Sub
End Class
