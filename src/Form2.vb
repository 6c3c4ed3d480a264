''' <summary>
''' Program settings. Form1 reads the poll interval and the data file checkbox on every poll, so
''' closing this window only hides it and its values are kept.
''' </summary>
Public Class Form2

   Private Sub buttonDataFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDataFile.Click
       SaveFileDialog1.InitialDirectory = Form1.pathName  'Start in the user settings folder
       If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
           My.Settings.dfile = SaveFileDialog1.FileName  'Save the data collection file name as a user variable
           Form1.dataFile = SaveFileDialog1.FileName
           ckbxDataFile.Enabled = True  'A file name is known, so writing can now be switched on
       End If
   End Sub

   Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
       If e.CloseReason = CloseReason.UserClosing Then
           e.Cancel = True  'Keep the form and its values for Form1
           Me.Visible = False
       End If
   End Sub
End Class
