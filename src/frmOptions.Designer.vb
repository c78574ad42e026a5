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
    Friend WithEvents lblRegisteredSN As System.Windows.Forms.Label
    Friend WithEvents btnEnterSerialNumber As System.Windows.Forms.Button
    Friend WithEvents btnRegister_Update As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblRegisteredSN = New System.Windows.Forms.Label()
        Me.btnEnterSerialNumber = New System.Windows.Forms.Button()
        Me.btnRegister_Update = New System.Windows.Forms.Button()
        Me.SuspendLayout()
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
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(424, 288)
        Me.Controls.Add(Me.btnRegister_Update)
        Me.Controls.Add(Me.btnEnterSerialNumber)
        Me.Controls.Add(Me.lblRegisteredSN)
        Me.Name = "frmOptions"
        Me.Text = "Hubble Images ScreenSaver Options"
        Me.ResumeLayout(False)

    End Sub

End Class
