' One demo window a test, shown as the program shows it; the tests run one at a time, since they
' share the display and the clipboard.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class DemoTest
    Implements IDisposable

    Protected ReadOnly Main As New Demo.frmMain()
    Protected ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ''' <summary>The file name box of a file dialog.</summary>
    Protected Shared ReadOnly FileName As Func(Of Control, Boolean) = Function(c) TypeOf c Is ComboBox AndAlso c.Text = ""

    Protected Sub New()
        Main.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>The text box in which the editor holds the document's HTML text.</summary>
    Protected ReadOnly Property Document As RichTextBox
        Get
            Return Main.MstHtmlEditor1.Controls.OfType(Of RichTextBox)().Single()
        End Get
    End Property

    Protected Function ToolbarItem(ByVal text As String) As ToolStripItem
        Return Main.MstHtmlEditor1.Controls.OfType(Of ToolStrip)().Single().Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = text)
    End Function

    ''' <summary>The last dialog answered, and all the text that it showed.</summary>
    Protected Dialog As Form, DialogText As String

    ''' <summary>
    ''' Answers the next dialog as a person would, from a timer on the UI thread: types the text into
    ''' its first field that fits, then presses its OK button, or Cancel.
    ''' </summary>
    Protected Sub Answer(ByVal field As Func(Of Control, Boolean), ByVal text As String, Optional ByVal ok As Boolean = True)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim shown = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f IsNot Main AndAlso f.Visible)
                If shown Is Nothing Then Return
                timer.Dispose()
                Dialog = shown
                DialogText = String.Join(" ", Descendants(shown).Select(Function(c) c.Text))
                If field IsNot Nothing Then Descendants(shown).First(field).Text = text
                Dim button = CType(If(ok, shown.AcceptButton, shown.CancelButton), Button)
                If button Is Nothing Then shown.Close() Else button.PerformClick()
            End Sub
        timer.Start()
    End Sub

    Private Shared Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Return {parent}.Concat(parent.Controls.Cast(Of Control)().SelectMany(AddressOf Descendants))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
    End Sub
End Class
