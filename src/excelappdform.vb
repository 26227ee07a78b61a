Public Class excelappdform

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        website.LinkArea = New LinkArea(0, 16)


    End Sub

    ''' <summary>
    ''' Each form is created once and reused, because ShowDialog hides a form on close rather than
    ''' disposing it.
    ''' </summary>
    Dim aboutform1 As New aboutform()
    Dim usageform1 As New usageform()

    Private Sub browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles browse.Click
        If fbd.ShowDialog() = DialogResult.OK Then
            directory.Text = fbd.SelectedPath
        End If
    End Sub

    Private Sub append_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles append.Click
        ' Blocks a second click while Excel is busy; every branch below falls through to re-enable
        ' it, and a failed append re-enables it on its way out.
        append.Enabled = False
        If Not Trim(directory.Text) = "" Then
            If Not Dir(directory.Text, FileAttribute.Directory) = "" Then
                Dim curdir As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(directory.Text)
                Dim filedir As System.IO.FileInfo
                Dim filearray As System.IO.FileInfo() = curdir.GetFiles("*.xls")
                Dim vcount As Integer
                Dim vexcel As Excel.Application = CreateObject("Excel.Application")
                Dim nb As Excel.Workbook
                Dim ws As Excel.Worksheet
                Dim nws As Excel.Worksheet

                ' Lets SaveAs overwrite an existing out.xls without asking.
                vexcel.DisplayAlerts = False
                Try
                    nb = vexcel.Workbooks.Add
                    nws = nb.Worksheets.Add
                    vcount = 1
                    For Each filedir In filearray
                        ' An out.xls left by an earlier append is not appended again.
                        If LCase(filedir.Name) = "out.xls" Then Continue For
                        Dim wb As Excel.Workbook
                        wb = vexcel.Workbooks.Open(directory.Text + "\" + filedir.Name)
                        ws = wb.Worksheets.Item(1)
                        ' Next free row is the one under the used range, which starts at its first
                        ' used row: a 10-row block at A2 puts the next at A12. An empty sheet still
                        ' reports A1 as used, so the first block starts at A2.
                        vcount = nws.UsedRange.Row + nws.UsedRange.Rows.Count
                        ' The copy starts at A1, so leading blank rows and columns are kept.
                        ws.Cells.Range("A1", ws.Cells.SpecialCells(Excel.XlCellType.xlCellTypeLastCell)).Copy(nws.Cells.Range("A" + vcount.ToString))
                        wb.Close(False)
                    Next
                    nws.Cells.Range("A1", nws.Cells.SpecialCells(Excel.XlCellType.xlCellTypeLastCell)).Columns.AutoFit()
                    nb.SaveAs(directory.Text + "\out.xls")
                    nb.Close(False)
                Catch
                    append.Enabled = True
                    Throw
                Finally
                    ' Quit also closes, unsaved, any workbook that a failed file left open.
                    vexcel.Quit()
                End Try
                vexcel = Nothing
                MsgBox("All Done.")
            Else
                MsgBox("The directory path you entered does not exist.")
            End If
        Else
            MsgBox("Please choose a directory with excel files.")
        End If
        append.Enabled = True
    End Sub


    Private Sub about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear.Click
        directory.Clear()
    End Sub

    Private Sub website_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles website.LinkClicked
        Try
            System.Diagnostics.Process.Start("IExplore.exe", "http://www.RalvoVel.example")
        Catch ex As Exception
            MessageBox.Show("Unable to visit RalvoVel.example.")

        End Try
    End Sub

    Private Sub about_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles about.Click
        aboutform1.ShowDialog()
    End Sub

    Private Sub usage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usage.Click
        usageform1.ShowDialog()
    End Sub
End Class
