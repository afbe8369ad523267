' Declares a sealed class with handlers for its load, a progress-bar click and a panel paint, each
' of them with an empty body.
Namespace Inventory_Account
Public NotInheritable Class SCProject


    Private Sub SCProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MainLayoutPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
End Class
End Namespace
