''' <summary>
''' Opens the About and Usage dialogs from the main window through Answered, reads their controls
''' while they are shown, and closes them so the click returns. The About test also clicks each
''' link: through Visit, the website link either hands its address to a browser found on PATH or,
''' with none there, shows a box.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub AboutShowsItsTextLogoAndLinks()
        Dim text As String = Nothing, logo As Drawing.Image = Nothing, email As String = Nothing
        Dim site, siteDown As (Box As String, Address As String)
        site = Nothing : siteDown = Nothing
        Using main As excelappdform = Opened()
            Assert.True(Answered(AddressOf main.about.PerformClick,
                                 Sub(dialog)
                                     Dim about As aboutform = dialog
                                     text = about.TextBox1.Text
                                     logo = about.logo.Image
                                     site = Visit(Sub() ClickLink(about.website), True)
                                     siteDown = Visit(Sub() ClickLink(about.website), False)
                                     ' The email link is expected to end in its error box here.
                                     email = BoxText(Sub() ClickLink(about.email))
                                     ' Answered requires the answer to close the dialog it was
                                     ' given, or the click would not return.
                                     about.Close()
                                 End Sub))
        End Using
        Assert.StartsWith("The Excellenator v1.00", text)
        Assert.NotNull(logo)
        Assert.Equal("http://www.softvendor.example", site.Address)
        Assert.Null(site.Box)
        Assert.Equal("Unable to visit softvendor.example.", siteDown.Box)
        Assert.Equal("There was a problem sending email.", email)
    End Sub

    <Fact>
    Public Sub UsageShowsTheThreeSteps()
        Dim text As String = Nothing
        Using main As excelappdform = Opened()
            Assert.True(Answered(AddressOf main.usage.PerformClick,
                                 Sub(dialog)
                                     text = CType(dialog, usageform).TextBox1.Text
                                     dialog.Close()
                                 End Sub))
        End Using
        Assert.Contains("1. Place all excel files", text)
        Assert.Contains("2. Click the Browse", text)
        Assert.Contains("3. Click the Append", text)
    End Sub
End Class
