''' <summary>
''' Checks the password form. A wrong entry raises one message, clears the box and leaves the form
''' shown. Close leaves Application.OpenForms empty once DoEvents has run the pending messages.
''' </summary>
Public Class PasswordTests

    <Fact>
    Public Sub WrongPasswordIsRefusedAndCleared()
        Using boxes As New Dialogs, form As New SPCalibr.frmPassword
            form.Show()
            form.txtPassword.Text = "wrong"
            form.bttOk.PerformClick()
            Assert.Equal({"Invalid Password, try again !!!!"}, boxes.Texts.ToArray())
            Assert.Equal("", form.txtPassword.Text)
            Assert.True(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub CloseEndsTheProgram()
        Using form As New SPCalibr.frmPassword
            form.Show()
            form.bttClose.PerformClick()
            Application.DoEvents()
            Assert.Empty(Application.OpenForms)
        End Using
    End Sub
End Class
