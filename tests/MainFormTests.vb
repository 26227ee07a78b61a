''' <summary>
''' Opens the main window through Modal.Opened and drives its browse, clear and website controls,
''' checking the folder box and the link's outcome.
''' </summary>
Public Class MainFormTests
    <Fact>
    Public Sub MainWindowOpensWithItsHelpMenu()
        Using main As excelappdform = Opened()
            Assert.Equal("Excellenator v1.00", main.Text)
            Assert.Equal("Help", main.Menu.MenuItems(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub BrowseTakesTheChosenFolderOnlyOnOk()
        Dim folder As String = NewFolder()
        Using main As excelappdform = Opened()
            main.directory.Text = "before"
            main.fbd.SelectedPath = folder
            ' Cancelling the folder dialog must leave the box's earlier text untouched; accepting
            ' copies the SelectedPath set before the click.
            Assert.True(Answered(AddressOf main.browse.PerformClick, Sub(dialog) dialog.CancelButton.PerformClick()))
            Assert.Equal("before", main.directory.Text)
            Assert.True(Answered(AddressOf main.browse.PerformClick, Sub(dialog) dialog.AcceptButton.PerformClick()))
            Assert.Equal(folder, main.directory.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheBox()
        Using main As excelappdform = Opened()
            main.directory.Text = "/some/folder"
            main.clear.PerformClick()
            Assert.Equal("", main.directory.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WebsiteLinkStartsTheBrowserOrSaysItCannot()
        Using main As excelappdform = Opened()
            ' With a browser on PATH the address it received is logged and no box shows; without
            ' one the link shows its error box.
            Dim visit = Modal.Visit(Sub() ClickLink(main.website), True)
            Assert.Equal("http://www.RalvoVel.example", visit.Address)
            Assert.Null(visit.Box)
            Assert.Equal("Unable to visit RalvoVel.example.", Modal.Visit(Sub() ClickLink(main.website), False).Box)
        End Using
    End Sub
End Class
