Partial Public Class FrmDlg

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Read by the caller after the form closes. It stays False unless Yes is clicked, even if the
    ''' window is closed directly.
    ''' </summary>
    Public OK As Boolean = False

    Private Sub btNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNo.Click
        OK = False
        Me.Close()
    End Sub

    Private Sub btYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btYes.Click
        OK = True
        Me.Close()
    End Sub

    Private Sub FrmDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
