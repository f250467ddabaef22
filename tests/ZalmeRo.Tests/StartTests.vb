''' <summary>
''' Checks that starting against the attached radio shows Connected and sets the window title.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsConnectedWithTheTitleItSets()
        Driver.Start()
        Assert.Equal("Connected", Driver.Main.Label1.Text)
        Assert.Equal("RENVERA-PCPS ver: 1.0.0", Driver.Main.Text)
    End Sub
End Class
