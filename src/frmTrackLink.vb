Option Compare Text

Public Class frmTrackLink

    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    Dim strTextToDisplay As String = String.Empty
    Dim strEmailID As String = String.Empty
    Dim strURL As String = String.Empty
    Dim strDestinationURL As String = String.Empty

    Sub New()


        Try

            InitializeComponent()
            lblVersionNo.Text = Common.GetAppVersion()
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
        ' Wired outside the Try, so Load and Insert Link stay attached even if the setup above
        ' fails.
        AddHandler Load, AddressOf frmTrackLink_Load
        AddHandler btnSave.Click, AddressOf btnSave_Click
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Try

            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try

    End Sub

    Private Sub lblProgressStatus_VisibleChanged(sender As Object, e As EventArgs)

        Try
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Function ValidateUIFieldData() As Boolean

        Try

            ' Checks read the str fields, not the text boxes, so the caller must copy the box text
            ' into them first. Order is text, email, URL, and the first failure focuses its box
            ' and returns False.
            If (String.IsNullOrEmpty(strTextToDisplay) = True) Then

                MessageBox.Show("Please enter text to display.", My.Settings.strMessageCaption)
                txtTextToDisplay.Text = String.Empty
                txtTextToDisplay.Focus()
                Return False
            End If


            If (String.IsNullOrEmpty(strEmailID) = True) Then

                MessageBox.Show("Please enter email address.", My.Settings.strMessageCaption)
                txtEmailID.Text = String.Empty
                txtEmailID.Focus()
                Return False
            End If

            If (Common.isValidEmail(strEmailID) = False) Then
                MessageBox.Show("Email address should be in correct format.", My.Settings.strMessageCaption)
                txtEmailID.Focus()
                Return False
            End If


            If (String.IsNullOrEmpty(strDestinationURL) = True) Then

                MessageBox.Show("Please enter URL.", My.Settings.strMessageCaption)
                txtURL.Text = String.Empty
                txtURL.Focus()
                Return False
            End If


            If (strDestinationURL.StartsWith("http://") = False) And (strDestinationURL.StartsWith("https://") = False) Then
                strDestinationURL = "http://" + strDestinationURL

            End If


            If (Common.isValidURL(strDestinationURL) = False) Then
                MessageBox.Show("URL should be in correct format.", My.Settings.strMessageCaption)
                txtURL.Focus()
                Return False
            End If


            Return True

        Catch ex As Exception
            Throw ex
        End Try

    End Function


    Private Function CheckURLParameter() As Boolean

        Try


            Return True


        Catch ex As Exception
            Throw ex
        End Try

    End Function


End Class
