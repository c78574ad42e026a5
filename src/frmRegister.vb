' Registration dialog that either starts a purchase or accepts a typed serial number, checking it
' through eSellerateRoutines and storing accepted numbers with SaveSetting. After a manual
' registration succeeds, it also updates controls on the options form held in gfrmOptions. The
' opener must therefore assign that field before the dialog is used.
Imports System

Partial Public Class frmRegister
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Dim m_eSellerate As New eSellerateRoutines
    ''' <summary>
    ''' If the caller leaves this as Nothing, a valid registration throws when it updates the
    ''' options form.
    ''' </summary>
    Public gfrmOptions As frmOptions

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        Dim ReturnVal As Long = -1
        ReturnVal = m_eSellerate.Purchase()
        ' Only a result of 0 stores the serial number, yet the application exits whatever the
        ' purchase returned.
        If ReturnVal = 0 Then
            SaveSetting("PrivoVik", "HubbleImagesSS", "SerialNumber", "" & m_eSellerate.GetSerialNumber())
        End If
        'For now I will just end ths application and let the purchase deal with it
        Application.Exit()
    End Sub

    Private Sub btnRegisterSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegisterSerialNumber.Click
        Dim sSerialNum As String = txtSerialNumber.Text
        Dim ValidSerialNum As Long = 0

        ' Empty input skips validation and only shows a prompt in red.
        If sSerialNum <> "" Then
            ValidSerialNum = m_eSellerate.ValidateSerialNumber(sSerialNum)
            ' Any result other than -1 counts as valid, so 0 or a positive value both register.
            If ValidSerialNum <> -1 Then
                'SaveSetting application name, section name, key name, key value
                SaveSetting("PrivoVik", "HubbleImagesSS", "SerialNumber", "" & sSerialNum)
                Me.lblRegisterMessage.Text = "Thank-You for registering Hubble Images ScreenSaver."
                Me.btnCancel.Text = "Ok"
                gfrmOptions.isRegistered = True
                gfrmOptions.btnRegister_Update.Text = "Check for Update"
                gfrmOptions.btnEnterSerialNumber.Visible = False
                gfrmOptions.lblRegisteredSN.Visible = True
                gfrmOptions.lblRegisteredSN.Text = "Serial Number: " & sSerialNum
            Else
                Me.lblRegisterMessage.ForeColor = Drawing.Color.Red
                Me.lblRegisterMessage.Text = "Invalid serial number."
            End If
        Else
            Me.lblRegisterMessage.ForeColor = Drawing.Color.Red
            Me.lblRegisterMessage.Text = "Please enter a serial number."
        End If
    End Sub
End Class
