' Stand-in for the eSellerate control, the purchase and activation service reached through COM.
' The service is not rebuilt: this answers as for a user who has not paid. Only a test's own call
' to RecordPurchase makes it answer as for one who has bought the serial number it names.

Public Class eSellerClass
    Private Shared m_PurchasedSerial As String

    ''' <summary>
    ''' For tests only: records the serial number the store would issue; Nothing forgets it.
    ''' </summary>
    Public Shared Sub RecordPurchase(ByVal serialNumber As String)
        m_PurchasedSerial = serialNumber
    End Sub

    Public Function Purchase(ByVal publisherID As String, ByVal skuID As String, ByVal previewCertificate As String, ByVal publisherURL As String, ByVal title As String, ByVal extraData As String, ByVal flags As Integer, ByVal language As String, ByVal affiliateID As String, ByVal couponID As String, ByVal activationID As String, ByVal customerInfo As String) As Integer
        If m_PurchasedSerial Is Nothing Then Return -1
        Return 0
    End Function

    ' 0: there is no update.
    Public Function CheckForUpdate(ByVal publisherID As String, ByVal skuID As String, ByVal previewCertificate As String, ByVal publisherURL As String, ByVal title As String, ByVal extraData As String, ByVal flags As Integer, ByVal language As String, ByVal affiliateID As String, ByVal couponID As String, ByVal activationID As String, ByVal customerInfo As String) As Integer
        Return 0
    End Function

    Public Function ValidateActivation(ByVal publisherID As String, ByVal activationID As String, ByVal serialNumber As String) As Integer
        Return IsPurchased(serialNumber)
    End Function

    Public Function ActivateSerialNumber(ByVal publisherID As String, ByVal activationID As String, ByVal serialNumber As String, ByVal prompt As Integer) As Integer
        Return IsPurchased(serialNumber)
    End Function

    Public Function ValidateSerialNumber(ByVal serialNumber As String, ByVal nameBasedKey As String, ByVal extraDataKey As String, ByVal publisherKey As String) As Integer
        Return IsPurchased(serialNumber)
    End Function

    Public Function GetSerialNumberCount() As Integer
        If m_PurchasedSerial Is Nothing Then Return 0
        Return 1
    End Function

    Public Function GetSerialNumber(ByVal index As Integer) As String
        Return m_PurchasedSerial
    End Function

    ' 1 for the recorded serial number, -1 for any other.
    Private Function IsPurchased(ByVal serialNumber As String) As Integer
        If m_PurchasedSerial IsNot Nothing AndAlso serialNumber = m_PurchasedSerial Then Return 1
        Return -1
    End Function
End Class
