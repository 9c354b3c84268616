''' <summary>
''' Spin control that keeps an integer counter in view state so it survives postbacks. The up and
''' down buttons change it by one, then raise Click so the hosting page can read the new Value.
''' Style reads and writes the style attribute of the pnlGrid element.
''' </summary>
Public MustInherit Class Spin
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents pnlGrid As System.Web.UI.HtmlControls.HtmlGenericControl

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Protected WithEvents butUp As System.Web.UI.WebControls.Button
    Protected WithEvents butDown As System.Web.UI.WebControls.Button

    Public Event Click(ByVal sender As Object, ByVal e As EventArgs)
    Protected Overridable Sub OnClick(ByVal e As EventArgs)
        RaiseEvent Click(Me, e)
    End Sub

    Property Value() As Integer
        Get
            ' Before any set, the ViewState entry is Nothing, which converts to 0, so the first up
            ' click yields 1.
            Return ViewState("Value")
        End Get
        Set(ByVal Value As Integer)
            ViewState("Value") = Value
        End Set
    End Property
    Private Sub butDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDown.Click
        ' Value has no bounds; from 0, a down click gives -1.
        Value = Value - 1
        ' Click is raised after the change, so handlers read the updated Value.
        OnClick(e)
    End Sub

    Private Sub butUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUp.Click
        Value = Value + 1
        OnClick(e)
    End Sub

    Property Style() As String
        Get
            Return pnlGrid.Attributes.Item("style")
        End Get
        Set(ByVal Value As String)
            pnlGrid.Attributes.Item("style") = Value
        End Set
    End Property

End Class
