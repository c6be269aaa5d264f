''' <summary>
''' Checks the Help menu: each web item should reach the desktop's browser, which logs every opened
''' address as a line in the file named by BROWSER_LOG. About should show the control's name,
''' assembly version and unlicensed state.
''' </summary>
Public Class HelpTests
    Inherits DemoTest

    <Fact>
    Sub WebLinksGoToTheDesktopsBrowser()
        Dim log As String = Path.Combine(Folder, "browser.log")
        Environment.SetEnvironmentVariable("BROWSER_LOG", log)
        For Each item In {Main.btnHelp, Main.btnCheckUpdates, Main.btnPurchase}
            Dim lines As Integer = If(File.Exists(log), File.ReadAllLines(log).Length, 0)
            item.PerformClick()
            ' Waits up to 10 s for a new log line, so the lines keep the click order.
            For i = 1 To 100
                If File.Exists(log) AndAlso File.ReadAllLines(log).Length > lines Then Exit For
                Threading.Thread.Sleep(100)
            Next
        Next
        Assert.Equal({"http://www.editorvendor.example", "http://www.editorvendor.example", "http://www.editorvendor.example/purchase.html"}, File.ReadAllLines(log))
    End Sub

    <Fact>
    Sub AboutShowsTheControlsNameVersionAndThatItIsUnlicensed()
        Answer(Nothing, Nothing)
        Main.btnAbout.PerformClick()
        Assert.Contains("MstHtmlEditor" & vbLf & "Version 1.0.0.0" & vbLf & "Unlicensed", DialogText)
    End Sub
End Class
