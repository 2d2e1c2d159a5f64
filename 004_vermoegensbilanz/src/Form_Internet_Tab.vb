''' <summary>
''' Holds a web address given at construction and lets the user open it elsewhere: one link starts
''' Firefox with it, another hands it to Class_InternetInfo.AmDesktopOeffnen, and a back link steps
''' WebBrowser1 back in its history. Navigate normalizes an address and loads it into WebBrowser1,
''' silently ignoring bad input.
''' </summary>
Public Class Form_Internet_Tab
    Private Adresse As String

    Public Sub New(ByVal wwwAdresse As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' The address is passed on unchanged by both link handlers, with no scheme check.
        Adresse = wwwAdresse

    End Sub

    Private Sub Form_Internet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Navigate(ByVal address As String)

        ' Empty input and about:blank end without navigating.
        If [String].IsNullOrEmpty(address) Then
            Return
        End If
        If address.Equals("about:blank") Then
            Return
        End If
        If Not address.StartsWith("http://") And Not address.StartsWith("https://") Then
            address = "http://" + address

        End If

        ' An address that Uri cannot parse is dropped silently, and the browser keeps its current
        ' page.
        Try

            WebBrowser1.Navigate(New Uri(address))

        Catch ex As System.UriFormatException
            Return

        Catch ex As System.Exception
            Return
        End Try


    End Sub 'Navigate

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Dim proc As New Process()
            ' Any start failure, not only a missing Firefox, shows this message.
            proc.StartInfo.FileName = "Firefox.exe"
            proc.StartInfo.Arguments = Adresse
            proc.Start()
        Catch ex As Exception
            MessageBox.Show("Vermutlich ist kein Firefox-Browser installiert", "Aufruf nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Standard.LinkClicked
        Try
            Class_InternetInfo.AmDesktopOeffnen(Adresse)
        Catch ex As Exception
            MessageBox.Show("Möglicherweise ist kein Browser installiert.", "Aufruf nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LL_zurueck_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LL_zurueck.LinkClicked
        ' WebBrowser.GoBack returns False when there is no earlier page, and the result is
        ' ignored.
        WebBrowser1.GoBack()
    End Sub
End Class
