''' <summary>
''' The about form: the program's name and version.
''' </summary>
Public Class Form3

   Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
       lblName.Text = My.Application.Info.ProductName
       lblVersion.Text = "Version " & My.Application.Info.Version.ToString
   End Sub

   Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click
       Me.Close()
   End Sub
End Class
