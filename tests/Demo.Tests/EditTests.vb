''' <summary>
''' Checks the demo window's layout and its Edit menu against the editor. Each test gets a freshly
''' shown window and types into the editor's text box through Document. It then presses menu items
''' with PerformClick and reads back the text, the clipboard and the items' Enabled states. Tests
''' that read the clipboard first fill or clear it themselves.
''' </summary>
Public Class EditTests
    Inherits DemoTest

    <Fact>
    Sub StartShowsTheEditorBelowTheMenuWithTypingInTheDocument()
        Assert.Equal("MstHtmlEditor Control Demo", Main.Text)
        Assert.Equal({"File", "Edit", "Insert", "Help"}, Main.MenuStrip1.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
        ' The editor should fill the client area under the menu strip: left at 0, top at the
        ' strip's height, at full width, and as high as the client area less the strip.
        Assert.Equal(New Rectangle(0, Main.MenuStrip1.Height, Main.ClientSize.Width, Main.ClientSize.Height - Main.MenuStrip1.Height), Main.MstHtmlEditor1.Bounds)
        Assert.False(Main.MstHtmlEditor1.ToolbarButtons.SaveAs.Visible)
        Assert.Equal("Enter you license key here", Main.MstHtmlEditor1.LicenseKey)
        Assert.True(Document.Focused)
    End Sub

    <Fact>
    Sub ResizeKeepsTheEditorFillingTheClientArea()
        Main.ClientSize = New Size(500, 300)
        ' DoEvents lets the resize layout run before Bounds is read; at 500 by 300 with a strip h
        ' high, the editor sits at 0, h, 500, 300 − h.
        Application.DoEvents()
        Assert.Equal(New Rectangle(0, Main.MenuStrip1.Height, 500, 300 - Main.MenuStrip1.Height), Main.MstHtmlEditor1.Bounds)
    End Sub

    <Fact>
    Sub NewEmptiesTheDocument()
        Document.SelectedText = "<p>old</p>"
        Main.btnNew.PerformClick()
        Assert.Equal("", Document.Text)
        ' Emptying the text first pushes the old text onto the undo stack, and the editor clears
        ' both stacks after that, so Undo ends disabled.
        Assert.False(Main.btnUndo.Enabled)
    End Sub

    <Fact>
    Sub ExitClosesTheWindow()
        Main.btnExit.PerformClick()
        Assert.True(Main.IsDisposed)
    End Sub

    <Fact>
    Sub UndoAndRedoTheLastEdits()
        Document.SelectedText = "hello"
        Main.btnSelectAll.PerformClick()
        Main.btnDelete.PerformClick()
        ' Typing pushed "" and the delete pushed "hello", so two undos walk back to "" and empty
        ' the undo stack; two redos then replay the same steps.
        Main.btnUndo.PerformClick()
        Assert.Equal("hello", Document.Text)
        Main.btnUndo.PerformClick()
        Assert.Equal("", Document.Text)
        Assert.False(Main.btnUndo.Enabled)
        Main.btnRedo.PerformClick()
        Main.btnRedo.PerformClick()
        Assert.Equal("", Document.Text)
        Assert.False(Main.btnRedo.Enabled)
        Main.btnUndo.PerformClick()
        ' Undo leaves the caret at the end, and any new edit clears the redo stack, so Redo turns
        ' off again.
        Document.SelectedText = "!"
        Assert.False(Main.btnRedo.Enabled)
    End Sub

    <Fact>
    Sub CutCopyAndPasteGoThroughTheClipboard()
        Document.SelectedText = "hello"
        Main.btnSelectAll.PerformClick()
        Main.btnCopy.PerformClick()
        Assert.Equal("hello", Clipboard.GetText())
        ' Clearing first shows that Cut, not the earlier Copy, put "hello" on the clipboard.
        Clipboard.Clear()
        Main.btnCut.PerformClick()
        Assert.Equal("", Document.Text)
        Assert.Equal("hello", Clipboard.GetText())
        Main.btnPaste.PerformClick()
        Main.btnPaste.PerformClick()
        Assert.Equal("hellohello", Document.Text)
    End Sub

    <Fact>
    Sub DeleteAndSelectAllActOnTheSelection()
        Document.SelectedText = "<p>one</p>"
        Main.btnSelectAll.PerformClick()
        Assert.Equal("<p>one</p>", Document.SelectedText)
        Main.btnDelete.PerformClick()
        Assert.Equal("", Document.Text)
    End Sub

    <Fact>
    Sub MenuStateFollowsTheEditor()
        Clipboard.Clear()
        Application.DoEvents()
        Assert.False(Main.btnUndo.Enabled Or Main.btnRedo.Enabled Or Main.btnCut.Enabled Or Main.btnCopy.Enabled Or Main.btnPaste.Enabled Or Main.btnDelete.Enabled)
        Document.SelectedText = "text"
        Main.btnSelectAll.PerformClick()
        Assert.True(Main.btnUndo.Enabled And Main.btnCut.Enabled And Main.btnCopy.Enabled And Main.btnDelete.Enabled)
        Main.btnCopy.PerformClick()
        Assert.True(Main.btnPaste.Enabled)
        Assert.True(Main.btnPicture.Enabled And Main.btnHorizontalLine.Enabled And Main.btnSymbol.Enabled And Main.btnHyperlink.Enabled)
        ' The mode button raises UpdateUI so the menu can refresh; in Source mode the editor
        ' ignores the Insert commands, so their items should turn off.
        ToolbarItem("HTML Source").PerformClick()
        Assert.False(Main.btnPicture.Enabled Or Main.btnHorizontalLine.Enabled Or Main.btnSymbol.Enabled Or Main.btnHyperlink.Enabled)
    End Sub
End Class
