Partial Public Class frmRegister
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtRegister As System.Windows.Forms.TextBox

    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnRegisterSerialNumber As System.Windows.Forms.Button
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Friend WithEvents lblRegisterMessage As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRegister))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtRegister = New System.Windows.Forms.TextBox()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.btnRegisterSerialNumber = New System.Windows.Forms.Button()
        Me.btnPurchase = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblRegisterMessage = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 250)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'txtRegister
        '
        Me.txtRegister.BackColor = System.Drawing.SystemColors.Control
        Me.txtRegister.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRegister.Location = New System.Drawing.Point(136, 16)
        Me.txtRegister.Multiline = True
        Me.txtRegister.Name = "txtRegister"
        Me.txtRegister.ReadOnly = True
        Me.txtRegister.Size = New System.Drawing.Size(352, 168)
        Me.txtRegister.TabIndex = 1
        Me.txtRegister.TabStop = False
        Me.txtRegister.Text = "Thank-you for registering WelnoNo's Hubble Images " + Chr(13) + Chr(10) + "Scree" & _
        "nSaver. If you purchased Hubble Images ScreenSaver" + Chr(13) + Chr(10) + "from our w" & _
        "ebsite, your serial number was displayed on your web " + Chr(13) + Chr(10) + "receipt and" & _
        " is also in your order confirmation email that you " + Chr(13) + Chr(10) + "received sho" & _
        "rtly after your placed your order.  Enter your " + Chr(13) + Chr(10) + "serial number ex" & _
        "actly in the box below and click register." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "If you h" & _
        "ave not yet purchased Hubble Images ScreenSaver" + Chr(13) + Chr(10) + "and would lik" & _
        "e to at this time, click on the purchase button " + Chr(13) + Chr(10) + "to start the i" & _
        "ntegrated purchase.  Your serial number will be" + Chr(13) + Chr(10) + "automatically " & _
        "saved for you if you are purchasing through " + Chr(13) + Chr(10) + "the integrated pur" & _
        "chase."
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(128, 192)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(352, 20)
        Me.txtSerialNumber.TabIndex = 2
        Me.txtSerialNumber.Text = ""
        '
        'btnRegisterSerialNumber
        '
        Me.btnRegisterSerialNumber.Location = New System.Drawing.Point(136, 224)
        Me.btnRegisterSerialNumber.Name = "btnRegisterSerialNumber"
        Me.btnRegisterSerialNumber.Size = New System.Drawing.Size(112, 24)
        Me.btnRegisterSerialNumber.TabIndex = 3
        Me.btnRegisterSerialNumber.Text = "Register"
        '
        'btnPurchase
        '
        Me.btnPurchase.Location = New System.Drawing.Point(256, 224)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(112, 24)
        Me.btnPurchase.TabIndex = 4
        Me.btnPurchase.Text = "Purchase"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(376, 224)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'lblRegisterMessage
        '
        Me.lblRegisterMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegisterMessage.Location = New System.Drawing.Point(128, 264)
        Me.lblRegisterMessage.Name = "lblRegisterMessage"
        Me.lblRegisterMessage.Size = New System.Drawing.Size(352, 24)
        Me.lblRegisterMessage.TabIndex = 6
        '
        'frmRegister
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 294)
        Me.Controls.Add(Me.lblRegisterMessage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPurchase)
        Me.Controls.Add(Me.btnRegisterSerialNumber)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.txtRegister)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRegister"
        Me.Text = "Register Hubble Images ScreenSaver"
        Me.ResumeLayout(False)

    End Sub

End Class
