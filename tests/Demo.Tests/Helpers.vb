' One demo window a test, shown as the program shows it; the tests run one at a time, since they
' share the display and the clipboard.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class DemoTest
    Implements IDisposable

    Protected ReadOnly Main As New Demo.frmMain()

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

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
    End Sub
End Class
