Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point that makes this options form the application's main form and runs the message
    ''' loop until it closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New frmOptions)
    End Sub

    Dim m_eSellerate As New eSellerateRoutines
    Dim m_Options As New Options
    Public isRegistered As Boolean = False

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The serial number is read from the application's stored settings. When none has been
        ' stored, the empty-string default is passed to the check below.
        Dim sSerialNum As String = GetSetting("PrivoVik", "HubbleImagesSS", "SerialNumber", "")
        ' The serial number frmRegister stored passes the same rule it passed there.
        If m_eSellerate.ValidateSerialNumber(sSerialNum) <> -1 Then
            ' A valid serial switches the form to its registered state. The shared button now
            ' checks for updates instead of opening registration, the separate Enter Serial Number
            ' button is hidden, and the serial is shown.
            isRegistered = True
            btnRegister_Update.Text = "Check for Update"
            btnEnterSerialNumber.Visible = False
            lblRegisteredSN.Visible = True
            lblRegisteredSN.Text = "Serial Number: " & sSerialNum
        End If

        ' The stored options must be loaded before each value is copied into its control. Setting
        ' nudChangeInterval.Value throws ArgumentOutOfRangeException if the loaded interval lies
        ' outside the control's Minimum and Maximum.
        m_Options.LoadOptions()
        chkKeyPressed.Checked = m_Options.KeyPressed
        chkMouseMoved.Checked = m_Options.MouseMoved
        chkSingleClick.Checked = m_Options.SingleClick
        chkDoubleClick.Checked = m_Options.DoubleClick
        chkDisplayFullScreen.Checked = m_Options.DisplayFullScreen
        chkDisplayRandomOrder.Checked = m_Options.DisplayRandomOrder
        chkDisplayRandomLocation.Checked = m_Options.DisplayRandomLocation
        nudChangeInterval.Value = m_Options.ChangeInterval
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK copies every control back into m_Options and only then calls SaveOptions. Cancel
        ' skips both steps, so its edits are discarded.
        m_Options.KeyPressed = chkKeyPressed.Checked
        m_Options.MouseMoved = chkMouseMoved.Checked
        m_Options.SingleClick = chkSingleClick.Checked
        m_Options.DoubleClick = chkDoubleClick.Checked
        m_Options.DisplayFullScreen = chkDisplayFullScreen.Checked
        m_Options.DisplayRandomOrder = chkDisplayRandomOrder.Checked
        m_Options.DisplayRandomLocation = chkDisplayRandomLocation.Checked
        m_Options.ChangeInterval = nudChangeInterval.Value
        m_Options.SaveOptions()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnEnterSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterSerialNumber.Click
        Dim frm As New frmRegister
        ' frmRegister is handed this form so it can update isRegistered, lblRegisteredSN and the
        ' button text while the form stays open. ShowDialog blocks until the register dialog
        ' closes.
        frm.gfrmOptions = Me
        frm.ShowDialog(Me)
    End Sub

    Private Sub btnRegister_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister_Update.Click
        ' An unregistered user gets the same register dialog as the Enter Serial Number button
        ' opens.
        If isRegistered Then
            m_eSellerate.CheckForUpdate()
        Else
            btnEnterSerialNumber_Click(sender, e)
        End If
    End Sub
End Class
