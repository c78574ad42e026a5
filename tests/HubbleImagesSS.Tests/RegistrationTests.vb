Imports ESELLERATECONTROL300Lib

Public Class RegistrationTests
    Implements IDisposable

    Public Sub New()
        Dispose()
    End Sub

    ''' <summary>
    ''' This resets the recorded purchase and removes the stored serial. DeleteSetting throws
    ''' ArgumentException when the setting does not exist, which is expected on a clean start, so
    ''' that exception is ignored.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        eSellerClass.RecordPurchase(Nothing)
        Try
            DeleteSetting("PrivoVik", "HubbleImagesSS", "SerialNumber")
        Catch ex As ArgumentException
        End Try
    End Sub

    Private Shared Function StoredSerial() As String
        ' The default "none" tells apart a missing setting from a stored empty string.
        Return GetSetting("PrivoVik", "HubbleImagesSS", "SerialNumber", "none")
    End Function

    ' Clicks button on a shown frmOptions and runs act in the frmRegister it opens, then closes that.
    Private Shared Sub OpenRegister(ByVal button As Button, ByVal act As Action(Of frmRegister))
        ' PerformClick opens frmRegister through ShowDialog, which blocks in its own message loop.
        ' The Idle handler is how the test code runs while that dialog is up.
        Dim failure As Exception = Nothing
        Dim onIdle As EventHandler = Nothing
        onIdle = Sub(s, e)
                     ' The handler removes itself first because Idle fires again and again, and
                     ' act must run once.
                     RemoveHandler Application.Idle, onIdle
                     ' The dialog is found by form name among the application's open forms.
                     Dim frm As frmRegister = CType(Application.OpenForms("frmRegister"), frmRegister)
                     Try
                         act(frm)
                     Catch ex As Exception
                         ' The exception is held rather than rethrown so the dialog still closes
                         ' and ShowDialog can return. It is rethrown, wrapped, once PerformClick
                         ' comes back.
                         failure = ex
                     End Try
                     ' Closing the dialog ends its modal loop, which is what lets the PerformClick
                     ' above return.
                     frm.Close()
                 End Sub
        AddHandler Application.Idle, onIdle
        button.PerformClick()
        If failure IsNot Nothing Then Throw New Exception("In frmRegister", failure)
    End Sub

    Private Shared Function Enter(ByVal frm As frmRegister, ByVal serial As String) As String
        frm.txtSerialNumber.Text = serial
        frm.btnRegisterSerialNumber.PerformClick()
        Return frm.lblRegisterMessage.Text
    End Function

    <Fact>
    Public Sub RegisterRefusesEmptyUnboughtAndUnprefixedSerials()
        ' "TORME-1" is recorded as bought, yet the test expects it refused like the unbought
        ' "HSTIMGS-999". Only a bought serial that also has the HSTIMGS- prefix may pass, and
        ' nothing may be stored for either.
        eSellerClass.RecordPurchase("TORME-1")
        Using opts As New frmOptions
            opts.Show()
            Dim messages As New List(Of String)
            ' While unregistered, btnRegister_Update must open the same register dialog as
            ' btnEnterSerialNumber.
            OpenRegister(opts.btnRegister_Update, Sub(frm)
                                                      messages.Add(Enter(frm, ""))
                                                      messages.Add(Enter(frm, "HSTIMGS-999"))
                                                      messages.Add(Enter(frm, "TORME-1"))
                                                  End Sub)
            Assert.Equal({"Please enter a serial number.", "Invalid serial number.", "Invalid serial number."}, messages)
            Assert.Equal("none", StoredSerial())
            Assert.False(opts.isRegistered)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterBoughtSerialStoresItAndLasts()
        eSellerClass.RecordPurchase("HSTIMGS-1234")
        Using opts As New frmOptions
            opts.Show()
            Dim message As String = Nothing
            OpenRegister(opts.btnEnterSerialNumber, Sub(frm) message = Enter(frm, "HSTIMGS-1234"))
            ' A successful registration must update the still-open options form as well as the
            ' stored setting.
            Assert.Equal("Thank-You for registering Hubble Images ScreenSaver.", message)
            Assert.Equal("HSTIMGS-1234", StoredSerial())
            Assert.Equal("Serial Number: HSTIMGS-1234", opts.lblRegisteredSN.Text)
            Assert.Equal("Check for Update", opts.btnRegister_Update.Text)
        End Using
        ' A fresh form must reach the registered state from the stored setting alone.
        Using reopened As New frmOptions
            reopened.Show()
            Assert.True(reopened.isRegistered)
            Assert.True(reopened.lblRegisteredSN.Visible)
            Assert.False(reopened.btnEnterSerialNumber.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseWhileUnpaidStoresNothing()
        Using opts As New frmOptions
            opts.Show()
            ' With no purchase recorded, Purchase returns -1. The test expects nothing stored and
            ' the options form no longer visible.
            OpenRegister(opts.btnEnterSerialNumber, Sub(frm) frm.btnPurchase.PerformClick())
            Assert.Equal("none", StoredSerial())
            Assert.False(opts.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ActivationPassesOnlyForABoughtSerial()
        ' The serial is stored directly, without registering. Both checks must fail until that
        ' same serial is recorded as bought, and then both must pass.
        SaveSetting("PrivoVik", "HubbleImagesSS", "SerialNumber", "HSTIMGS-42")
        Dim routines As New eSellerateRoutines
        Assert.True(routines.ValidateActivation() < 0)
        Assert.True(routines.Activate() < 0)
        eSellerClass.RecordPurchase("HSTIMGS-42")
        Assert.True(routines.ValidateActivation() >= 0)
        Assert.True(routines.Activate() >= 0)
    End Sub
End Class
