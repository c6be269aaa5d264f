''' <summary>
''' Checks the Insert menu and the editor's own toolbar: each insert puts HTML markup at the caret
''' or over the selection. Any dialog it opens is answered through Answer, which is set up before
''' the click.
''' </summary>
Public Class InsertTests
    Inherits DemoTest

    <Fact>
    Sub PictureInsertsAnImgOfTheChosenFileAndCancelInsertsNothing()
        Dim picture As String = Path.Combine(Folder, "logo.png")
        ' An empty file is enough, since only its path goes into the tag.
        File.WriteAllBytes(picture, {})
        Answer(FileName, picture)
        Main.btnPicture.PerformClick()
        Answer(FileName, picture, ok:=False)
        ' This pick is cancelled, so the text holds only the first tag.
        Main.btnPicture.PerformClick()
        Assert.Equal("<img src=""" & picture & """>", Document.Text)
    End Sub

    <Fact>
    Sub HorizontalLineInsertsAnHrAtTheCaret()
        Document.SelectedText = "ab"
        Document.SelectionStart = 1
        Main.btnHorizontalLine.PerformClick()
        Assert.Equal("a<hr>b", Document.Text)
    End Sub

    <Fact>
    Sub SymbolInsertsTheChosenSymbol()
        ' The symbol list is a drop-down list, so setting its Text to € selects that entry.
        Answer(Function(c) TypeOf c Is ComboBox, "€")
        Main.btnSymbol.PerformClick()
        Assert.Equal("€", Document.Text)
    End Sub

    <Fact>
    Sub HyperlinkLinksTheSelectionAndAnEmptyAddressInsertsNothing()
        Document.SelectedText = "home"
        Main.btnSelectAll.PerformClick()
        Answer(Function(c) TypeOf c Is TextBox, "http://example.org/")
        Main.btnHyperlink.PerformClick()
        Assert.Equal("<a href=""http://example.org/"">home</a>", Document.Text)
        Answer(Function(c) TypeOf c Is TextBox, "")
        ' An empty address still closes with OK, but the editor inserts nothing for it.
        Main.btnHyperlink.PerformClick()
        Assert.Equal("<a href=""http://example.org/"">home</a>", Document.Text)
    End Sub

    <Fact>
    Sub ToolbarButtonsRaiseToolbarButtonClickAndRunTheirCommandInWysiwygModeOnly()
        Dim clicked As New List(Of MstHtmlEditor.ToolbarButton)
        AddHandler Main.MstHtmlEditor1.ToolbarButtonClick, Sub(sender, e) clicked.Add(e.Button)
        ToolbarItem("Line").PerformClick()
        Assert.Equal("<hr>", Document.Text)
        ToolbarItem("HTML Source").PerformClick()
        ' In Source mode, Line still raises ToolbarButtonClick, which fires before the mode check,
        ' but it inserts nothing; Undo is no Insert command, so it still runs.
        ToolbarItem("Line").PerformClick()
        Assert.Equal("<hr>", Document.Text)
        ToolbarItem("Undo").PerformClick()
        Assert.Equal("", Document.Text)
        Assert.Equal({MstHtmlEditor.ToolbarButton.Line, MstHtmlEditor.ToolbarButton.Line, MstHtmlEditor.ToolbarButton.Undo}, clicked.ToArray())
    End Sub
End Class
