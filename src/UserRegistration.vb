''' <summary>
''' Holds a user ID, password, token and expiry alongside the same four flags as AppSettings.
''' Strings start empty and Expiry starts at DateTime.MinValue. WarnforRecipients alone defaults to
''' True.
''' </summary>
Public Class UserRegistration
    Public Property UserID As String = String.Empty
    Public Property Password As String = String.Empty
    Public Property Token As String = String.Empty
    Public Property Expiry As DateTime = DateTime.MinValue
    Public Property TrackStatus As Boolean
    Public Property PushToCRM As Boolean
    Public Property PDFDownload As Boolean
    Public Property WarnforRecipients As Boolean = True

End Class
