' Gates the calibration form behind a typed password: a match opens frmSPCalibr_rev1 and hides
' this form, a mismatch shows a message and clears the box, and Close ends the whole application.
Imports System.IO.Ports
Imports System.Xml.Serialization
Imports System.Math
Public Class frmPassword
    Private Sub bttOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttOk.Click
        If txtPassword.Text = "<password>" Then
            frmSPCalibr_rev1.Show()
            Me.Hide()
        Else
            MessageBox.Show("Invalid Password, try again !!!!", SWVersion)
            txtPassword.Focus()
            ' Focus has already moved back to the box, so after clearing it the user can type the
            ' next attempt at once.
            txtPassword.Text = ""


        End If
    End Sub

    Private Sub bttClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttClose.Click
        Application.Exit()
    End Sub

    Private Sub frmPassword_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        txtPassword.Focus()
    End Sub
End Class
