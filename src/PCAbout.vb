''' <summary>
''' Shows the assembly's product name and version in its label when loaded, and closes itself when
''' the OK button is clicked.
''' </summary>
Public Class PCAbout

    Private Sub PCAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name and version come from the assembly
        lblName.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Me.Close()
    End Sub
End Class
