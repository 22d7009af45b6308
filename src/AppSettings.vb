''' <summary>
''' Holds four Boolean feature flags, each defaulting to False since no initializer is given.
''' </summary>
Public Class AppSettings
    Public Property TrackStatus As Boolean
    Public Property PushToCRM As Boolean
    Public Property PDFDownload As Boolean
    Public Property WarnforRecipients As Boolean
End Class
