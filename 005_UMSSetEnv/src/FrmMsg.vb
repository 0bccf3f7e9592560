''' <summary>
''' The database tab's progress window. Its list shows the steps of the reset that nFlag names,
''' and the reset ticks them as it goes.
''' </summary>
Public Class FrmMsg
    Inherits System.Windows.Forms.Form

    ''' <summary>0: backup and reset all; 1 to 6: one reset (see the steps below).</summary>
    Public nFlag As Integer

    Public WithEvents ChkListBox1 As System.Windows.Forms.CheckedListBox
    Public WithEvents Label4 As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        Me.ChkListBox1 = New System.Windows.Forms.CheckedListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label4.Location = New System.Drawing.Point(12, 12)
        Me.Label4.Size = New System.Drawing.Size(260, 20)
        Me.ChkListBox1.Location = New System.Drawing.Point(12, 38)
        Me.ChkListBox1.Size = New System.Drawing.Size(260, 80)
        Me.ClientSize = New System.Drawing.Size(284, 130)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.ChkListBox1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database"
    End Sub

    ' Each Show lists the steps anew, so a window reused for another reset starts unticked.
    Private Sub FrmMsg_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        ChkListBox1.Items.Clear()
        Select Case nFlag
            Case 0
                ChkListBox1.Items.AddRange(New String() {"Database backup", "User data backup", "Prompt data backup", "Reset all data"})
            Case 1
                ChkListBox1.Items.Add("Reset all data without backup")
            Case 2
                ChkListBox1.Items.Add("Reset block data")
            Case 3
                ChkListBox1.Items.Add("Reset messages")
            Case 4
                ChkListBox1.Items.Add("Reset prompts")
            Case 5
                ChkListBox1.Items.Add("Reset greetings")
            Case 6
                ChkListBox1.Items.Add("Reset subscribers")
        End Select
        Label4.Text = ""
        Me.Refresh()
    End Sub

End Class
