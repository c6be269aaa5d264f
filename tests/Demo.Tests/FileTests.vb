''' <summary>
''' Drives the File menu through real open, save, page-setup and print dialogs. Answer arms a timer
''' that fills the next dialog and presses OK or Cancel, so it is called before the click that opens
''' that dialog. Files go in the test's own temporary Folder.
''' </summary>
Public Class FileTests
    Inherits DemoTest


    <Fact>
    Sub OpenLoadsTheChosenFileAndCancelChangesNothing()
        Dim page As String = Path.Combine(Folder, "page.html")
        File.WriteAllText(page, "<p>opened</p>")
        Answer(FileName, page)
        Main.btnOpen.PerformClick()
        Assert.Equal("<p>opened</p>", Document.Text)
        Answer(FileName, page, ok:=False)
        ' Open leaves the caret at the start, so x lands before the loaded text, and the cancelled
        ' Open keeps it.
        Document.SelectedText = "x"
        Main.btnOpen.PerformClick()
        Assert.Equal("x<p>opened</p>", Document.Text)
    End Sub

    <Fact>
    Sub SaveWritesToTheOpenedFileAndAsksForANameAfterNew()
        Dim page As String = Path.Combine(Folder, "page.html")
        File.WriteAllText(page, "<p>one</p>")
        Answer(FileName, page)
        Main.btnOpen.PerformClick()
        Document.SelectedText = "<h1>two</h1>"
        Main.btnSave.PerformClick()
        Assert.Equal("<h1>two</h1><p>one</p>", File.ReadAllText(page))
        Main.btnNew.PerformClick()
        Answer(Nothing, Nothing, ok:=False)
        ' After New there is no file name, so Save opens the Save As dialog; cancelling it exits
        ' before writing, leaving the file unchanged.
        Main.btnSave.PerformClick()
        Assert.Equal("Save As", Dialog.Text)
        Assert.Equal("<h1>two</h1><p>one</p>", File.ReadAllText(page))
    End Sub

    <Fact>
    Sub SaveAsWritesUnderTheChosenNameThatLaterSavesUse()
        Dim page As String = Path.Combine(Folder, "new.html")
        Document.SelectedText = "<p>new</p>"
        Answer(FileName, page)
        Main.btnSaveAs.PerformClick()
        Assert.Equal("<p>new</p>", File.ReadAllText(page))
        Document.SelectedText = "!"
        ' Save As kept the chosen name, so Save writes there with no dialog.
        Main.btnSave.PerformClick()
        Assert.Equal("<p>new</p>!", File.ReadAllText(page))
    End Sub

    <Fact>
    Sub PageSetupMarginsAndPreviewPagesReachThePrintedDocument()
        Answer(Function(c) c.Name = "textbox_left", "50")
        Main.btnPageSetup.PerformClick()
        ' 150 lines are meant to overflow one page, so the page count shows PrintPage carrying the
        ' rest over.
        Document.SelectedText = String.Join(vbLf, Enumerable.Range(1, 150).Select(Function(i) "<p>line " & i & "</p>"))
        Answer(Nothing, Nothing)
        Main.btnPrintPreview.PerformClick()
        Dim printed = CType(Dialog, PrintPreviewDialog).Document
        ' Margins are held in hundredths of an inch; the range allows for rounding of the typed
        ' value.
        Assert.InRange(printed.DefaultPageSettings.Margins.Left, 196, 197)
        Dim pages As New Printing.PreviewPrintController()
        ' The preview controller collects pages in memory; printing again runs BeginPrint, which
        ' restarts from the first character.
        printed.PrintController = pages
        printed.Print()
        Assert.InRange(pages.GetPreviewPageInfo().Length, 2, 5)
    End Sub

    <Fact>
    Sub PrintWritesTheDocumentToThePdfPrinter()
        Dim pdfs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs), {})
        Document.SelectedText = "<p>printed here</p>"
        Answer(Nothing, Nothing)
        Main.btnPrint.PerformClick()
        Dim printed As String = Nothing
        ' Polls up to 60 times, 500 ms apart, for a PDF that was absent before the click; the
        ' extra wait lets writing finish.
        For i = 1 To 60
            printed = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs, "*.pdf").Except(before).FirstOrDefault(), Nothing)
            If printed IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Threading.Thread.Sleep(500)
        Dim pdftotext = Process.Start(New ProcessStartInfo("pdftotext", """" & printed & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.Contains("<p>printed here</p>", pdftotext.StandardOutput.ReadToEnd())
    End Sub
End Class
