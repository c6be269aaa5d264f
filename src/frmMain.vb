''' <summary>
''' Hosts an HTML editor control under a menu strip and routes the menu's commands into it. Most
''' click handlers wrap one ToolbarButton value in a ToolbarButtonEventArgs and pass it to
''' InvokeToolbarButtonClick, so a menu item runs the same command as the editor's own toolbar
''' button. Page setup, delete and about call editor methods directly, exit closes the form, and the
''' help, update and purchase items open web pages through OpenUrl. Menu items are enabled or
''' disabled only in the UpdateUI handler, which reads the editor's undo history, selection and
''' mode. The editor's bounds are recalculated on every Resize and Layout so it fills the area below
''' the menu.
''' </summary>
Public Class frmMain
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On load the editor receives its license key and has its own Save As toolbar button
        ' hidden. It then gets keyboard focus, so typing goes straight into the document. The
        ' menu's btnSaveAs handler still requests SaveAs through InvokeToolbarButtonClick.
        MstHtmlEditor1.LicenseKey = "Enter you license key here"
        MstHtmlEditor1.ToolbarButtons.SaveAs.Visible = False
        MstHtmlEditor1.Focus()
    End Sub

    Private Sub frmMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize, MyBase.Layout
        ' The editor sits just below the menu strip and fills the rest of the client area. With
        ' the designer's 683x456 client size and a 25-pixel menu, that gives a location of (0, 25)
        ' and a size of 683x431. Layout comes after the start-up autoscaling, which Resize precedes.
        MstHtmlEditor1.Location = New Point(0, MenuStrip1.Height)
        MstHtmlEditor1.Size = New Size(ClientSize.Width, ClientSize.Height - MenuStrip1.Height)
    End Sub

    ''' <summary>
    ''' Copies the editor's undo, redo and clipboard abilities onto the matching menu items each
    ''' time the editor raises UpdateUI. No click handler changes Enabled, so a new item whose
    ''' availability depends on the editor's state has to be refreshed here.
    ''' </summary>
    Private Sub MstHtmlEditor1_UpdateUI(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MstHtmlEditor1.UpdateUI
        btnUndo.Enabled = MstHtmlEditor1.CanUndo
        btnRedo.Enabled = MstHtmlEditor1.CanRedo

        btnCut.Enabled = MstHtmlEditor1.Selection.CanCut
        btnCopy.Enabled = MstHtmlEditor1.Selection.CanCopy
        btnPaste.Enabled = MstHtmlEditor1.Selection.CanPaste
        btnDelete.Enabled = MstHtmlEditor1.Selection.CanDelete

        ' The four insert items are switched together: all enabled in WYSIWYG mode and all
        ' disabled in any other EditorMode value. Adding another insert item means setting it in
        ' both branches.
        If MstHtmlEditor1.EditorMode = MstHtmlEditor.EditorMode.WYSIWYG Then
            btnPicture.Enabled = True
            btnHorizontalLine.Enabled = True
            btnSymbol.Enabled = True
            btnHyperlink.Enabled = True

        Else
            btnPicture.Enabled = False
            btnHorizontalLine.Enabled = False
            btnSymbol.Enabled = False
            btnHyperlink.Enabled = False

        End If
    End Sub

#Region "Toolbar and menu buttons"
    Private Sub MstHtmlEditor1_ToolbarButtonClick(ByVal sender As Object, ByVal e As MstHtmlEditor.ToolbarButtonEventArgs) Handles MstHtmlEditor1.ToolbarButtonClick

    End Sub

    ''' <summary>
    ''' The same two-step pattern is used by the other toolbar-backed handlers: build the event args
    ''' for one ToolbarButton value, then have the editor handle it. [New] is bracketed because New
    ''' is a Visual Basic keyword.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.[New])
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Open)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Save)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAs.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.SaveAs)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    ''' <summary>
    ''' Page setup has no ToolbarButton value here and calls the editor's dialog method directly.
    ''' </summary>
    Private Sub btnPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSetup.Click
        MstHtmlEditor1.ShowPageSetupDialog()
    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.PrintPreview)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Print)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Undo)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)

    End Sub

    Private Sub btnRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedo.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Redo)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCut.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Cut)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Copy)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Paste)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    ''' <summary>
    ''' Delete acts on the selection directly rather than through a toolbar command. Its menu item
    ''' follows Selection.CanDelete in UpdateUI.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        MstHtmlEditor1.Selection.Delete()
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.SelectAll)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    ''' <summary>
    ''' The menu and enum names differ here: Picture maps to ToolbarButton.Image, and Horizontal
    ''' line (below) maps to ToolbarButton.Line.
    ''' </summary>
    Private Sub btnPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPicture.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Image)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnHorizontalLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHorizontalLine.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Line)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnSymbol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSymbol.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Symbol)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub

    Private Sub btnHyperlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHyperlink.Click
        Dim tbea As New MstHtmlEditor.ToolbarButtonEventArgs(MstHtmlEditor.ToolbarButton.Hyperlink)
        MstHtmlEditor1.InvokeToolbarButtonClick(tbea)
    End Sub


    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' OpenUrl passes the URL to Process.Start, which opens it with the shell's default handler.
        OpenUrl("http://www.editorvendor.example")
    End Sub

    ''' <summary>
    ''' Check for updates opens the same page as Help.
    ''' </summary>
    Private Sub btnCheckUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckUpdates.Click
        OpenUrl("http://www.editorvendor.example")
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        OpenUrl("http://www.editorvendor.example/purchase.html")
    End Sub

    ''' <summary>
    ''' Tries the plain shell start first. Only a Win32Exception triggers the xdg-open retry. Any
    ''' other exception, and any exception thrown by the retry itself, propagates to the calling
    ''' click handler.
    ''' </summary>
    Private Sub OpenUrl(ByVal url As String)
        Try
            System.Diagnostics.Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono's shell start runs the URL as a program; the desktop's URL opener takes it then.
            System.Diagnostics.Process.Start("xdg-open", url)
        End Try
    End Sub

    ''' <summary>
    ''' The About item is handled by the editor control's own AboutBox method, not by a form of this
    ''' program.
    ''' </summary>
    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        MstHtmlEditor1.AboutBox()
    End Sub
#End Region
End Class
