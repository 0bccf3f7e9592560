''' <summary>
''' Collects an e-mail address, domain login id and password, then reports through the public OK
''' flag whether the user confirmed them. OK becomes True only when cmdOK passes all three checks,
''' so a caller reads OK after the form closes; closing it any other way leaves OK unchanged.
''' </summary>
Public Class frmCheckExchange
    Inherits System.Windows.Forms.Form

    Public OK As Boolean = False

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' Checks run in field order, and the first empty box stops the handler with the form still
        ' open, so a space-only entry passes.
        If Len(txtID.Text) = 0 Then
            MsgBox("Enter E-Mail Address")
            txtID.Focus()
            Exit Sub
        End If
        If Len(Txtloginid.Text) = 0 Then
            MsgBox("Enter Domain Login Id")
            Txtloginid.Focus()
            Exit Sub
        End If

        If Len(txtPassword.Text) = 0 Then
            MsgBox("Enter E-Mail Password")
            txtPassword.Focus()
            Exit Sub
        End If

        OK = True
        Me.Close()

    End Sub

    Private Sub frmCheckExchange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged

    End Sub

    Private Sub cmdOK_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Enter

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
