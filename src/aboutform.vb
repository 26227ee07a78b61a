''' <summary>
''' An about dialog whose two link labels each start an external process, one opening a web page
''' through IExplore.exe and one opening a mailto link, with a message box shown if the launch
''' throws.
''' </summary>
Public Class aboutform

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        TextBox1.Select(0, 0)

    End Sub

    Private Sub website_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles website.LinkClicked

        Try
            ' The browser is named directly, so if that executable cannot be found the call throws
            ' and the message box is shown.
            System.Diagnostics.Process.Start("IExplore.exe", "http://www.softvendor.example")
        Catch ex As Exception
            MessageBox.Show("Unable to visit softvendor.example.")
        End Try

    End Sub

    Private Sub email_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles email.LinkClicked

        Try
            ' The shell passes the mailto URI to whichever mail program is registered for it; this
            ' code sends nothing itself.
            System.Diagnostics.Process.Start("mailto:excellenator@softvendor.example")
        Catch ex As Exception
            MessageBox.Show("There was a problem sending email.")
        End Try

    End Sub

End Class
