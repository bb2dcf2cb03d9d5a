' Shows features code in an editable text box and saves whatever the box holds to a file the user
' picks, closing the form afterwards when the AutoCloseFeatures setting is on.
Imports System.IO

Public Class FeaturesForm
    Private Sub SaveButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveButton.Click
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Writes the box's current text, so edits made in the form are saved, and replaces any
            ' existing file of that name.
            File.WriteAllText(SaveFileDialog1.FileName, FeaturesCodeTextBox.Text)
            If My.Settings.AutoCloseFeatures Then Me.Close()
        End If
    End Sub

    Private Sub FeaturesForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Sub New(ByVal featuresCode As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FeaturesCodeTextBox.Clear()
        Me.FeaturesCodeTextBox.Text = featuresCode
    End Sub
End Class
