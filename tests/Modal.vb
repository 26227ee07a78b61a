' Helpers that click through the program's own forms and answer the modal boxes and dialogs
' they open. A timer started before a click ticks inside the modal loop that the click opens.
Module Modal
    Private Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ' Runs click; answer gets the first form that opens on top of the ones already open, and
    ' must close it. Returns whether one opened.
    Function Answered(click As Action, answer As Action(Of Form)) As Boolean
        Dim before As Integer = Application.OpenForms.Count
        Dim opened As Boolean = False
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   If Application.OpenForms.Count <= before Then Return
                                   timer.Stop()
                                   opened = True
                                   Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                   Try
                                       answer(top)
                                   Catch ex As Exception
                                       failure = ex
                                       top.Close()
                                   End Try
                               End Sub
        timer.Start()
        Try
            click()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("answering the box failed", failure)
        Return opened
    End Function

    ' The text of the message box that click shows, which is closed; Nothing where none shows.
    Function BoxText(click As Action) As String
        Dim text As String = Nothing
        Answered(click, Sub(box)
                            text = box.GetType().GetField("msgbox_text", Hidden).GetValue(box)
                            box.Close()
                        End Sub)
        Return text
    End Function

    ' Runs click with PATH holding only a new folder, where withBrowser puts an IExplore.exe that
    ' writes down the address it is asked to open. Gives the box shown and that address.
    Function Visit(click As Action, withBrowser As Boolean) As (Box As String, Address As String)
        Dim folder As String = NewFolder()
        Dim log As String = IO.Path.Combine(folder, "visited")
        If withBrowser Then
            Dim browser As String = IO.Path.Combine(folder, "IExplore.exe")
            IO.File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$@"" > " & log & vbLf)
            Process.Start("chmod", "+x " & browser).WaitForExit()
        End If
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder)
        Try
            Dim box As String = BoxText(click)
            For waited As Integer = 1 To 50
                If Not withBrowser OrElse (IO.File.Exists(log) AndAlso New IO.FileInfo(log).Length > 0) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Return (box, If(IO.File.Exists(log), IO.File.ReadAllText(log).Trim(), Nothing))
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Function

    Sub ClickLink(link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Hidden).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    Function Opened() As excelappdform
        Dim main As New excelappdform()
        main.Show()
        Return main
    End Function

    Function NewFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
