' Stand-in for the MstHtmlEditor control, a separately sold HTML editor component that can't be had.
' It holds only the members that the demo calls and does their work on the document's HTML text,
' which it shows as it is: a renderer is not rebuilt. It holds no valid licence key and always runs
' as an unlicensed evaluation copy.

Public Enum EditorMode
    WYSIWYG
    Source
End Enum

Public Enum ToolbarButton
    [New]
    Open
    Save
    SaveAs
    PrintPreview
    Print
    Undo
    Redo
    Cut
    Copy
    Paste
    SelectAll
    Image
    Line
    Symbol
    Hyperlink
End Enum

Public Class ToolbarButtonEventArgs
    Inherits EventArgs

    Public ReadOnly Button As ToolbarButton

    Public Sub New(ByVal button As ToolbarButton)
        Me.Button = button
    End Sub
End Class

Public Class ToolbarButtons
    Friend ReadOnly Items As New Dictionary(Of ToolbarButton, ToolStripButton)

    Public ReadOnly Property SaveAs() As ToolStripButton
        Get
            Return Items(ToolbarButton.SaveAs)
        End Get
    End Property
End Class

Public Class Selection
    Private ReadOnly Box As RichTextBox

    Friend Sub New(ByVal box As RichTextBox)
        Me.Box = box
    End Sub

    Public ReadOnly Property CanCut() As Boolean
        Get
            Return Box.SelectionLength > 0
        End Get
    End Property

    Public ReadOnly Property CanCopy() As Boolean
        Get
            Return Box.SelectionLength > 0
        End Get
    End Property

    Public ReadOnly Property CanPaste() As Boolean
        Get
            Return Clipboard.ContainsText()
        End Get
    End Property

    Public ReadOnly Property CanDelete() As Boolean
        Get
            Return Box.SelectionLength > 0
        End Get
    End Property

    Public Sub Delete()
        Box.SelectedText = ""
    End Sub
End Class

Public Class MstHtmlEditor
    Inherits UserControl

    Public Event UpdateUI As EventHandler
    Public Event ToolbarButtonClick(ByVal sender As Object, ByVal e As ToolbarButtonEventArgs)

    Public Property LicenseKey As String
    Public ReadOnly Property ToolbarButtons As New ToolbarButtons
    Public ReadOnly Property Selection As Selection

    Private ReadOnly Toolbar As New ToolStrip With {.LayoutStyle = ToolStripLayoutStyle.Flow}
    Private ReadOnly ModeButton As New ToolStripButton("HTML Source") With {.CheckOnClick = True}
    Private WithEvents Box As New RichTextBox With {.Dock = DockStyle.Fill}
    ' The document's earlier and undone texts: Mono's own undo of a RichTextBox loses edits.
    Private ReadOnly UndoTexts As New Stack(Of String), RedoTexts As New Stack(Of String)
    Private LastText As String = ""
    Private Restoring As Boolean
    Private FileName As String
    Private WithEvents Printing As New PrintDocument
    Private PrintText As String, Printed As Integer
    Private Const HtmlFiles As String = "HTML files (*.htm;*.html)|*.htm;*.html|All files (*.*)|*.*"
    Private Const ImageFiles As String = "Images (*.png;*.jpg;*.jpeg;*.gif;*.bmp)|*.png;*.jpg;*.jpeg;*.gif;*.bmp|All files (*.*)|*.*"
    Private Shared ReadOnly Symbols As String() = {"©", "®", "™", "€", "£", "¥", "§", "¶", "°", "±", "×", "÷", "µ", "•", "…"}

    Public Sub New()
        Selection = New Selection(Box)
        For Each button As ToolbarButton In [Enum].GetValues(GetType(ToolbarButton))
            Dim item As New ToolStripButton(button.ToString())
            AddHandler item.Click, Sub() InvokeToolbarButtonClick(New ToolbarButtonEventArgs(button))
            ToolbarButtons.Items(button) = item
            Toolbar.Items.Add(item)
        Next
        AddHandler ModeButton.Click, Sub() OnUpdateUI()
        Toolbar.Items.Add(ModeButton)
        Controls.Add(Box)
        Controls.Add(Toolbar)
    End Sub

    ''' <summary>WYSIWYG, or Source while the toolbar's HTML Source button is down.</summary>
    Public ReadOnly Property EditorMode() As EditorMode
        Get
            Return If(ModeButton.Checked, EditorMode.Source, EditorMode.WYSIWYG)
        End Get
    End Property

    Public ReadOnly Property CanUndo() As Boolean
        Get
            Return UndoTexts.Count > 0
        End Get
    End Property

    Public ReadOnly Property CanRedo() As Boolean
        Get
            Return RedoTexts.Count > 0
        End Get
    End Property

    Public Sub InvokeToolbarButtonClick(ByVal e As ToolbarButtonEventArgs)
        RaiseEvent ToolbarButtonClick(Me, e)
        ' The Insert commands, Image to Hyperlink, work in WYSIWYG mode only.
        If e.Button >= ToolbarButton.Image AndAlso EditorMode <> EditorMode.WYSIWYG Then Return
        Select Case e.Button
            Case ToolbarButton.[New]
                OpenDocument("", Nothing)
            Case ToolbarButton.Open
                Using dialog As New OpenFileDialog With {.Filter = HtmlFiles}
                    If dialog.ShowDialog(Me) = DialogResult.OK Then OpenDocument(File.ReadAllText(dialog.FileName), dialog.FileName)
                End Using
            Case ToolbarButton.Save, ToolbarButton.SaveAs
                If FileName Is Nothing OrElse e.Button = ToolbarButton.SaveAs Then
                    Using dialog As New SaveFileDialog With {.Filter = HtmlFiles}
                        If dialog.ShowDialog(Me) <> DialogResult.OK Then Exit Select
                        FileName = dialog.FileName
                    End Using
                End If
                File.WriteAllText(FileName, Box.Text)
            Case ToolbarButton.PrintPreview
                Using dialog As New PrintPreviewDialog With {.Document = Printing}
                    dialog.ShowDialog(Me)
                End Using
            Case ToolbarButton.Print
                Using dialog As New PrintDialog With {.Document = Printing}
                    If dialog.ShowDialog(Me) = DialogResult.OK Then Printing.Print()
                End Using
            Case ToolbarButton.Undo
                Restore(UndoTexts, RedoTexts)
            Case ToolbarButton.Redo
                Restore(RedoTexts, UndoTexts)
            Case ToolbarButton.Cut
                Box.Cut()
            Case ToolbarButton.Copy
                Box.Copy()
            Case ToolbarButton.Paste
                Box.Paste(DataFormats.GetFormat(DataFormats.Text))
            Case ToolbarButton.SelectAll
                Box.SelectAll()
            Case ToolbarButton.Image
                Using dialog As New OpenFileDialog With {.Filter = ImageFiles}
                    If dialog.ShowDialog(Me) = DialogResult.OK Then Box.SelectedText = "<img src=""" & dialog.FileName & """>"
                End Using
            Case ToolbarButton.Line
                Box.SelectedText = "<hr>"
            Case ToolbarButton.Symbol
                Dim symbol As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                symbol.Items.AddRange(Symbols)
                symbol.SelectedIndex = 0
                If Ask("Symbol", symbol) Then Box.SelectedText = symbol.Text
            Case ToolbarButton.Hyperlink
                Dim address As New TextBox
                If Ask("Hyperlink address", address) AndAlso address.Text <> "" Then
                    Box.SelectedText = "<a href=""" & address.Text & """>" & If(Box.SelectedText = "", address.Text, Box.SelectedText) & "</a>"
                End If
        End Select
        OnUpdateUI()
    End Sub

    Public Sub ShowPageSetupDialog()
        Using dialog As New PageSetupDialog With {.Document = Printing}
            dialog.ShowDialog(Me)
        End Using
    End Sub

    Public Sub AboutBox()
        Dim about As New Label With {.Height = 60, .Text = "MstHtmlEditor" & vbLf & "Version " &
            GetType(MstHtmlEditor).Assembly.GetName().Version.ToString() & vbLf & "Unlicensed evaluation copy"}
        Ask("About MstHtmlEditor", about, canCancel:=False)
    End Sub

    ''' <summary>Shows a plain dialog with the one field, and tells whether OK closed it.</summary>
    Private Function Ask(ByVal title As String, ByVal field As Control, Optional ByVal canCancel As Boolean = True) As Boolean
        Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
        Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Bottom, .Visible = canCancel}
        field.Dock = DockStyle.Top
        Using dialog As New Form With {.Text = title, .ClientSize = New Size(320, 100), .FormBorderStyle = FormBorderStyle.FixedDialog,
                                       .MinimizeBox = False, .MaximizeBox = False, .StartPosition = FormStartPosition.CenterParent, .AcceptButton = ok, .CancelButton = cancel}
            dialog.Controls.AddRange({field, cancel, ok})
            Return dialog.ShowDialog(Me) = DialogResult.OK
        End Using
    End Function

    Private Sub OpenDocument(ByVal text As String, ByVal path As String)
        Box.Text = text
        UndoTexts.Clear()
        RedoTexts.Clear()
        FileName = path
    End Sub

    Private Sub Printing_BeginPrint() Handles Printing.BeginPrint
        PrintText = Box.Text
        Printed = 0
    End Sub

    ''' <summary>Prints as much of the rest of the text as fits within the page's margins.</summary>
    Private Sub Printing_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Printing.PrintPage
        Dim rest As String = PrintText.Substring(Printed)
        Dim fitted, lines As Integer
        e.Graphics.MeasureString(rest, Box.Font, e.MarginBounds.Size, StringFormat.GenericTypographic, fitted, lines)
        e.Graphics.DrawString(rest.Substring(0, fitted), Box.Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        Printed += fitted
        e.HasMorePages = fitted > 0 AndAlso Printed < PrintText.Length
    End Sub

    Private Sub Restore(ByVal source As Stack(Of String), ByVal target As Stack(Of String))
        If source.Count = 0 Then Return
        target.Push(Box.Text)
        Restoring = True
        Box.Text = source.Pop()
        Restoring = False
        LastText = Box.Text
        Box.SelectionStart = Box.TextLength
    End Sub

    Private Sub Box_TextChanged() Handles Box.TextChanged
        If Not Restoring AndAlso Box.Text <> LastText Then
            UndoTexts.Push(LastText)
            RedoTexts.Clear()
            LastText = Box.Text
        End If
        OnUpdateUI()
    End Sub

    Private Sub OnUpdateUI() Handles Box.SelectionChanged
        RaiseEvent UpdateUI(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        OnUpdateUI()
    End Sub
End Class
