Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Shared Sub Main()
        Application.Run(New frmOptions)
    End Sub

    Dim m_eSellerate As New eSellerateRoutines
    Public isRegistered As Boolean = False

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sSerialNum As String = GetSetting("PrivoVik", "HubbleImagesSS", "SerialNumber", "")
        ' The serial number frmRegister stored passes the same rule it passed there.
        If m_eSellerate.ValidateSerialNumber(sSerialNum) <> -1 Then
            isRegistered = True
            btnRegister_Update.Text = "Check for Update"
            btnEnterSerialNumber.Visible = False
            lblRegisteredSN.Visible = True
            lblRegisteredSN.Text = "Serial Number: " & sSerialNum
        End If
    End Sub

    Private Sub btnEnterSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterSerialNumber.Click
        Dim frm As New frmRegister
        frm.gfrmOptions = Me
        frm.ShowDialog(Me)
    End Sub

    Private Sub btnRegister_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister_Update.Click
        If isRegistered Then
            m_eSellerate.CheckForUpdate()
        Else
            btnEnterSerialNumber_Click(sender, e)
        End If
    End Sub
End Class
