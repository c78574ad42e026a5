Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents chkKeyPressed As System.Windows.Forms.CheckBox
    Friend WithEvents chkMouseMoved As System.Windows.Forms.CheckBox
    Friend WithEvents chkSingleClick As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoubleClick As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplayFullScreen As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplayRandomOrder As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplayRandomLocation As System.Windows.Forms.CheckBox
    Friend WithEvents lblChangeInterval As System.Windows.Forms.Label
    Friend WithEvents nudChangeInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRegisteredSN As System.Windows.Forms.Label
    Friend WithEvents btnEnterSerialNumber As System.Windows.Forms.Button
    Friend WithEvents btnRegister_Update As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chkKeyPressed = New System.Windows.Forms.CheckBox()
        Me.chkMouseMoved = New System.Windows.Forms.CheckBox()
        Me.chkSingleClick = New System.Windows.Forms.CheckBox()
        Me.chkDoubleClick = New System.Windows.Forms.CheckBox()
        Me.chkDisplayFullScreen = New System.Windows.Forms.CheckBox()
        Me.chkDisplayRandomOrder = New System.Windows.Forms.CheckBox()
        Me.chkDisplayRandomLocation = New System.Windows.Forms.CheckBox()
        Me.lblChangeInterval = New System.Windows.Forms.Label()
        Me.nudChangeInterval = New System.Windows.Forms.NumericUpDown()
        Me.lblRegisteredSN = New System.Windows.Forms.Label()
        Me.btnEnterSerialNumber = New System.Windows.Forms.Button()
        Me.btnRegister_Update = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkKeyPressed
        '
        Me.chkKeyPressed.Location = New System.Drawing.Point(16, 16)
        Me.chkKeyPressed.Name = "chkKeyPressed"
        Me.chkKeyPressed.Size = New System.Drawing.Size(184, 24)
        Me.chkKeyPressed.TabIndex = 0
        Me.chkKeyPressed.Text = "Exit on key press"
        '
        'chkMouseMoved
        '
        Me.chkMouseMoved.Location = New System.Drawing.Point(16, 40)
        Me.chkMouseMoved.Name = "chkMouseMoved"
        Me.chkMouseMoved.Size = New System.Drawing.Size(184, 24)
        Me.chkMouseMoved.TabIndex = 1
        Me.chkMouseMoved.Text = "Exit on mouse move"
        '
        'chkSingleClick
        '
        Me.chkSingleClick.Location = New System.Drawing.Point(16, 64)
        Me.chkSingleClick.Name = "chkSingleClick"
        Me.chkSingleClick.Size = New System.Drawing.Size(184, 24)
        Me.chkSingleClick.TabIndex = 2
        Me.chkSingleClick.Text = "Exit on single click"
        '
        'chkDoubleClick
        '
        Me.chkDoubleClick.Location = New System.Drawing.Point(16, 88)
        Me.chkDoubleClick.Name = "chkDoubleClick"
        Me.chkDoubleClick.Size = New System.Drawing.Size(184, 24)
        Me.chkDoubleClick.TabIndex = 3
        Me.chkDoubleClick.Text = "Exit on double click"
        '
        'chkDisplayFullScreen
        '
        Me.chkDisplayFullScreen.Location = New System.Drawing.Point(208, 16)
        Me.chkDisplayFullScreen.Name = "chkDisplayFullScreen"
        Me.chkDisplayFullScreen.Size = New System.Drawing.Size(200, 24)
        Me.chkDisplayFullScreen.TabIndex = 4
        Me.chkDisplayFullScreen.Text = "Display full screen"
        '
        'chkDisplayRandomOrder
        '
        Me.chkDisplayRandomOrder.Location = New System.Drawing.Point(208, 40)
        Me.chkDisplayRandomOrder.Name = "chkDisplayRandomOrder"
        Me.chkDisplayRandomOrder.Size = New System.Drawing.Size(200, 24)
        Me.chkDisplayRandomOrder.TabIndex = 5
        Me.chkDisplayRandomOrder.Text = "Display in random order"
        '
        'chkDisplayRandomLocation
        '
        Me.chkDisplayRandomLocation.Location = New System.Drawing.Point(208, 64)
        Me.chkDisplayRandomLocation.Name = "chkDisplayRandomLocation"
        Me.chkDisplayRandomLocation.Size = New System.Drawing.Size(200, 24)
        Me.chkDisplayRandomLocation.TabIndex = 6
        Me.chkDisplayRandomLocation.Text = "Display at random location"
        '
        'lblChangeInterval
        '
        Me.lblChangeInterval.Location = New System.Drawing.Point(16, 128)
        Me.lblChangeInterval.Name = "lblChangeInterval"
        Me.lblChangeInterval.Size = New System.Drawing.Size(184, 20)
        Me.lblChangeInterval.TabIndex = 7
        Me.lblChangeInterval.Text = "Seconds between pictures:"
        '
        'nudChangeInterval
        '
        Me.nudChangeInterval.Location = New System.Drawing.Point(208, 126)
        Me.nudChangeInterval.Maximum = New Decimal(3600)
        Me.nudChangeInterval.Minimum = New Decimal(1)
        Me.nudChangeInterval.Name = "nudChangeInterval"
        Me.nudChangeInterval.Size = New System.Drawing.Size(64, 20)
        Me.nudChangeInterval.TabIndex = 8
        '
        'lblRegisteredSN
        '
        Me.lblRegisteredSN.Location = New System.Drawing.Point(16, 168)
        Me.lblRegisteredSN.Name = "lblRegisteredSN"
        Me.lblRegisteredSN.Size = New System.Drawing.Size(392, 20)
        Me.lblRegisteredSN.TabIndex = 9
        Me.lblRegisteredSN.Visible = False
        '
        'btnEnterSerialNumber
        '
        Me.btnEnterSerialNumber.Location = New System.Drawing.Point(16, 200)
        Me.btnEnterSerialNumber.Name = "btnEnterSerialNumber"
        Me.btnEnterSerialNumber.Size = New System.Drawing.Size(136, 24)
        Me.btnEnterSerialNumber.TabIndex = 10
        Me.btnEnterSerialNumber.Text = "Enter Serial Number"
        '
        'btnRegister_Update
        '
        Me.btnRegister_Update.Location = New System.Drawing.Point(160, 200)
        Me.btnRegister_Update.Name = "btnRegister_Update"
        Me.btnRegister_Update.Size = New System.Drawing.Size(112, 24)
        Me.btnRegister_Update.TabIndex = 11
        Me.btnRegister_Update.Text = "Register"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(232, 248)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(320, 248)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(424, 288)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnRegister_Update)
        Me.Controls.Add(Me.btnEnterSerialNumber)
        Me.Controls.Add(Me.lblRegisteredSN)
        Me.Controls.Add(Me.nudChangeInterval)
        Me.Controls.Add(Me.lblChangeInterval)
        Me.Controls.Add(Me.chkDisplayRandomLocation)
        Me.Controls.Add(Me.chkDisplayRandomOrder)
        Me.Controls.Add(Me.chkDisplayFullScreen)
        Me.Controls.Add(Me.chkDoubleClick)
        Me.Controls.Add(Me.chkSingleClick)
        Me.Controls.Add(Me.chkMouseMoved)
        Me.Controls.Add(Me.chkKeyPressed)
        Me.Name = "frmOptions"
        Me.Text = "Hubble Images ScreenSaver Options"
        Me.ResumeLayout(False)

    End Sub

End Class
