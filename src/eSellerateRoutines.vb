Option Strict Off
Option Explicit On

Imports ESELLERATECONTROL300Lib

Public Class eSellerateRoutines
    Dim eSellerate As eSellerClass
    Public Sub New()
        eSellerate = New eSellerClass()
    End Sub
    Public Function Purchase() As Long
        ' Form.ActiveForm must not be Nothing here, and this class never makes the form visible
        ' again.
        Form.ActiveForm.Visible = False
        'Call the 'Purchase' method.  On return, the return value indicates the result of the call.
        Purchase = eSellerate.Purchase("PUBLISHER-ID-PLACEHOLDER", "PURCHASE-SKU-PLACEHOLDER", "", "http://www.publisher.example", "PrivoVik Hubble Images ScreenSaver Registration", "", 0, "", "", "", "ACTIVATION-ID-PLACEHOLDER", "")
        ' These two result codes are returned as 0, so callers cannot tell them apart from a plain
        ' 0 result.
        If Purchase = -25000 Or Purchase = -25009 Then
            Purchase = 0
        End If
    End Function
    Public Function ValidateActivation() As Long
        Dim strSerialNumber As String
        'Check to see if a Serial Number is stored in the system registry
        Try
            ' The empty default covers a missing value, and the Catch turns a failed read into the
            ' same empty serial number.
            strSerialNumber = GetSetting("PrivoVik", "HubbleImagesSS", "SerialNumber", "")
        Catch ex As Exception
            strSerialNumber = ""
        End Try
        'Return the result of eSellerate.ValidateActivation
        ValidateActivation = eSellerate.ValidateActivation("PUBLISHER-ID-PLACEHOLDER", "ACTIVATION-ID-PLACEHOLDER", strSerialNumber)
    End Function
    Public Function Activate() As Long
        Dim strSerialNumber As String
        Dim lResult As Long
        'Check to see if a Serial Number is stored in the system registry
        Try
            strSerialNumber = GetSetting("PrivoVik", "HubbleImagesSS", "SerialNumber", "")
        Catch ex As Exception
            strSerialNumber = ""
        End Try
        'Attempt to activate the software.
        'The 'ActivateSerialNumber' method call will automatically
        ' display the activation window if necessary.
        'The user only needs to be prompted to activate once,
        ' after the software has been installed.
        lResult = eSellerate.ActivateSerialNumber("PUBLISHER-ID-PLACEHOLDER", "ACTIVATION-ID-PLACEHOLDER", strSerialNumber, 1)
        Activate = lResult
    End Function
    Public Function CheckForUpdate() As Long
        CheckForUpdate = eSellerate.CheckForUpdate("PUBLISHER-ID-PLACEHOLDER", "UPDATE-SKU-PLACEHOLDER", "", "http://www.publisher.example", "PrivoVik Hubble Images ScreenSaver Registration", "", 1, "", "", "", "ACTIVATION-ID-PLACEHOLDER", "")
    End Function
    Public Function ValidateSerialNumber(ByVal inSerialNumber As String) As Long
        ' An empty serial number skips the eSellerate call. The prefix check below then returns
        ' -1.
        If Not (inSerialNumber = "") Then
            ValidateSerialNumber = eSellerate.ValidateSerialNumber(inSerialNumber, "", "", "PUBLISHER-KEY-PLACEHOLDER")
        End If
        Dim filter As String
        filter = "HSTIMGS"
        ' Left returns shorter strings whole, so anything under seven characters fails. A
        ' non-negative result with the prefix passes through unchanged.
        If Not (filter = Left(inSerialNumber, 7)) Or ValidateSerialNumber < 0 Then
            ValidateSerialNumber = -1
        End If
    End Function
    Public Function GetSerialNumber() As String
        ' Returns Nothing when no serial number is stored.
        If eSellerate.GetSerialNumberCount() > 0 Then
            GetSerialNumber = eSellerate.GetSerialNumber(1)
        End If
    End Function
End Class
