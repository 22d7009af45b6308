' Ribbon logic for message writing. On load, the stored settings seed the flags EnableTrackStatus
' and EnableTrackCRM and the two matching toggle buttons. Each toggle click inverts its flag, and
' the other buttons each open a form modally and dispose it once it closes. Every handler catches
' any exception and shows its message in a box captioned from the application settings, so an
' error is reported to the user rather than left unhandled.
Imports System.Windows.Forms
Imports Microsoft.Office.Tools.Ribbon
Imports OutlookAddIn1.Common

Partial Public Class RibbonMessageWriteMode

    Private Sub RibbonMessageWriteMode_Load(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonUIEventArgs) Handles MyBase.Load
        Try
            Dim objAppSetting As AppSettings = New AppSettings
            objAppSetting = getApplicationSettings()
            ' The flags and the toggle buttons take their values from the same settings object, so
            ' they start out agreeing with each other.
            EnableTrackStatus = objAppSetting.TrackStatus
            EnableTrackCRM = objAppSetting.PushToCRM
            btntgTrack.Checked = objAppSetting.TrackStatus
            btntgTrackCRM.Checked = objAppSetting.PushToCRM
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.[Default].strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btntgTrack_Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs) Handles btntgTrack.Click
        Try
            ' Inverts the flag rather than reading btntgTrack.Checked, so it depends on the flag
            ' and the button agreeing from load onward.
            EnableTrackStatus = Not EnableTrackStatus
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.[Default].strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btnTrackLink_Click(sender As Object, e As RibbonControlEventArgs) Handles btnTrackLink.Click
        Try
            ' ShowDialog blocks until the form closes, and only then is the form disposed.
            Dim objTrackLink = New frmTrackLink()
            objTrackLink.ShowDialog()
            objTrackLink.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.[Default].strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btnTrackFile_Click(sender As Object, e As RibbonControlEventArgs) Handles btnTrackFile.Click
        Try
            Dim objTrackFile = New frmTrackFile()
            objTrackFile.ShowDialog()
            objTrackFile.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.[Default].strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btnTrackYouTube_Click(sender As Object, e As RibbonControlEventArgs) Handles btnTrackYouTube.Click
        Try
            Dim objTrackYouTube = New frmTrackYouTube()
            objTrackYouTube.ShowDialog()
            objTrackYouTube.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.[Default].strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btntgTrackCRM_Click(sender As Object, e As RibbonControlEventArgs) Handles btntgTrackCRM.Click
        Try
            ' Same inversion as the tracking toggle, so the value set on load from PushToCRM is
            ' the starting point.
            EnableTrackCRM = Not EnableTrackCRM
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.[Default].strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btnInsertTemplate_Click(sender As Object, e As RibbonControlEventArgs) Handles btnInsertTemplate.Click
        Try
            ' Uses the same modal open-then-dispose pattern as the other form buttons.
            Dim objTemplate = New frmTemplate()
            objTemplate.ShowDialog()
            objTemplate.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.[Default].strErrorMessageCaption)
        End Try
    End Sub
End Class
