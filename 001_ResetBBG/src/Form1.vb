''' <summary>
''' Shows the path of a settings file in the user's ApplicationData folder on load, and deletes the
''' file at that path only after the user confirms with OK.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Set once in Form1_Load; the full file path lives only in LabelPath.Text.
    ''' </summary>
    Dim inifilepath As String

    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click

        ' Button2 (Cancel) is the default, so pressing Enter declines the deletion.
        Dim result As DialogResult = MessageBox.Show("Är du säker på att du vill radera inställningarna till BBG?" & _
                                                     ControlChars.NewLine & _
                                                     "Genom att trycka 'OK' kommer inställningarna att raderas permanent.", _
                                                     "Radera inställningarna?", _
                                                     MessageBoxButtons.OKCancel, _
                                                     MessageBoxIcon.Exclamation, _
                                                     MessageBoxDefaultButton.Button2)

        If result = Windows.Forms.DialogResult.OK Then
            ' Deletes whatever path the label holds; File.Delete does not throw when the file is
            ' absent, so the success message appears either way.
            System.IO.File.Delete(LabelPath.Text)
            MsgBox("Nu är inställningarna raderade.")
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        inifilepath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        LabelPath.Text = inifilepath & "\velretia.bbg"
    End Sub
End Class
