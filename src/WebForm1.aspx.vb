Public Class WebForm1
    Inherits System.Web.UI.Page
#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Protected WithEvents TextBox1 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Spin1 As vbUserSnippet.Spin

    ''' <summary>
    ''' PreRender runs after control click events, so the text box shows the current count on every
    ''' render, 0 on the first request.
    ''' </summary>
    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        TextBox1.Text = CStr(Spin1.Value)
    End Sub

    Private Sub Spin1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Spin1.Click
        TextBox1.Text = CStr(Spin1.Value)
    End Sub
End Class
