''' <summary>
''' Each test lays out its own Windows machine in a temporary folder, where the registry value AppData
''' points at its AppData folder. The template lies beside the program, and the main window is the
''' program's own default instance. Dispose puts back what was changed.
''' </summary>
Public Class WordTalkTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own randomly named folder under the temp path, so tests never
    ''' share files.
    ''' </summary>
    Private ReadOnly machine As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly template As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WordTalk.dot")
    Private ReadOnly startupCopy As String = Path.Combine(machine, "AppData/Microsoft/Word/Startup/WordTalk.dot")
    ''' <summary>
    ''' CreateSubKey opens the key for writing and creates it when absent, so the SetValue and
    ''' DeleteValue calls below can succeed.
    ''' </summary>
    Private ReadOnly shellFolders As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders")
    ''' <summary>
    ''' Read when the field is initialised, before the constructor overwrites AppData, so Dispose
    ''' can put back the earlier value.
    ''' </summary>
    Private ReadOnly oldAppData As Object = shellFolders.GetValue("AppData")
    ''' <summary>
    ''' The default instance is the same form object the program itself shows, so the tests drive
    ''' the real main window.
    ''' </summary>
    Private ReadOnly main As WordTalkfrm = WordTalk.My.MyProject.Forms.WordTalkfrm

    Public Sub New()
        Directory.CreateDirectory(Path.GetDirectoryName(startupCopy))
        ' A small fixed byte content, so the copy in Startup can be compared with the template
        ' byte for byte.
        File.WriteAllBytes(template, {208, 207, 17, 224, 0, 1, 255})
        ' From here on, AppData resolves to the temporary machine, so the Startup folder is the
        ' one created above.
        shellFolders.SetValue("AppData", Path.Combine(machine, "AppData"))
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot first, because disposing a form removes it from OpenForms while
        ' the loop runs.
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
        ' The main window is disposed here as well, whether or not it was in the list above.
        main.Dispose()
        ' If no AppData value existed before, it is deleted rather than left pointing at the
        ' temporary folder.
        If oldAppData Is Nothing Then shellFolders.DeleteValue("AppData") Else shellFolders.SetValue("AppData", oldAppData)
        shellFolders.Close()
        ' The recursive delete also removes any copy left in Startup.
        Directory.Delete(machine, True)
        ' File.Delete does not throw when the template was already deleted by a test.
        File.Delete(template)
    End Sub

    Private Sub Choose(ByVal choice As String)
        DirectCast(main.Controls(choice), RadioButton).Checked = True
    End Sub

    ''' <summary>
    ''' Presses the button and closes the message box that it brings up; returns that box, or Nothing.
    ''' </summary>
    Private Shared Function Press(ByVal form As Form, ByVal button As String) As Form
        Dim box As Form = Nothing
        ' The timer ticks on the UI thread while the modal box runs its own message loop. Each
        ' tick looks for a modal form and closes the first one it finds, which lets PerformClick
        ' return. If no box appears, box stays Nothing.
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(open) open.Modal)
                                        If box IsNot Nothing Then closer.Stop() : box.Close()
                                    End Sub
            closer.Start()
            DirectCast(form.Controls(button), Button).PerformClick()
        End Using
        Return box
    End Function

    Private Shared Function Shown(ByVal name As String) As Form
        ' The indexer looks the form up by name and gives Nothing when no such form is open.
        Dim form As Form = Application.OpenForms(name)
        Assert.True(form IsNot Nothing AndAlso form.Visible, name & " is not shown")
        Return form
    End Function

    Private Shared Function WordTalkWindows() As Integer
        Using list As Process = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Counts the window names "WordTalk" that appear in the X window tree. For example, a
            ' line such as "WordTalk": ("x" "y") counts once.
            Return Text.RegularExpressions.Regex.Matches(list.StandardOutput.ReadToEnd(), """WordTalk"": \(").Count
        End Using
    End Function

    <Fact>
    Public Sub StartFromTheReadmeOpensTheMainWindow()
        ' Four levels up from the build output is taken as the repository root, where the stubs
        ' script lives.
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
        Dim start As New ProcessStartInfo("bash", "stubs/windows-machine.sh """ & machine & """") With {.UseShellExecute = False, .WorkingDirectory = root}
        start.EnvironmentVariables("HOME") = machine
        ' Windows named WordTalk that were already open are counted first, so only a new one
        ' passes the test.
        Dim others As Integer = WordTalkWindows()
        Using program As Process = Process.Start(start)
            Try
                Dim deadline As Date = Date.Now.AddSeconds(60)
                Dim windows As Integer = WordTalkWindows()
                ' The loop polls every half second and stops on a new window, on the program
                ' exiting, or after 60 seconds.
                Do While windows = others AndAlso Not program.HasExited AndAlso Date.Now < deadline
                    Threading.Thread.Sleep(500)
                    windows = WordTalkWindows()
                Loop
                Assert.True(windows > others, "no window WordTalk came up")
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AddCopiesTheTemplateIntoWordStartup()
        Choose("RadioButton1")
        Press(main, "Button1")
        Assert.Equal(File.ReadAllBytes(template), File.ReadAllBytes(startupCopy))
        Assert.False(main.Visible)
        Assert.Equal("WordTalk now copied to startup.", Shown("Loadedfrm").Controls("Label1").Text)
    End Sub

    <Fact>
    Public Sub RemoveDeletesTheCopyInWordStartup()
        ' The copy is placed first, so removal has a file to delete.
        File.Copy(template, startupCopy)
        Choose("RadioButton2")
        Press(main, "Button1")
        Assert.False(File.Exists(startupCopy))
        Assert.False(main.Visible)
        Assert.Equal("WordTalk now removed from Word", Shown("Removedfrm").Controls("Label1").Text)
    End Sub

    <Theory>
    <InlineData("RadioButton1", "Loadedfrm")>
    <InlineData("RadioButton2", "Removedfrm")>
    Public Sub FinishHidesTheConfirmationAndClosesTheMainWindow(ByVal choice As String, ByVal confirmation As String)
        ' With the copy present, removal has something to delete, and adding runs over an existing
        ' copy.
        File.Copy(template, startupCopy)
        Choose(choice)
        Press(main, "Button1")
        Dim form As Form = Shown(confirmation)
        Press(form, "Button1")
        Assert.False(form.Visible)
        ' The program only ends once the main window is disposed, and merely hiding it does not
        ' count.
        Assert.True(main.IsDisposed, "the main window is still open, so the program does not end")
    End Sub

    <Fact>
    Public Sub CancelClosesTheMainWindow()
        Press(main, "Button2")
        Assert.True(main.IsDisposed, "the main window is still open, so the program does not end")
    End Sub

    <Fact>
    Public Sub ContinueWithNeitherOptionCheckedDoesNothing()
        ' Both options are cleared, so Continue has no case to act on.
        DirectCast(main.Controls("RadioButton1"), RadioButton).Checked = False
        DirectCast(main.Controls("RadioButton2"), RadioButton).Checked = False
        Press(main, "Button1")
        Assert.True(main.Visible)
        Assert.False(File.Exists(startupCopy))
        Assert.Null(Application.OpenForms("Loadedfrm"))
        Assert.Null(Application.OpenForms("Removedfrm"))
    End Sub

    <Theory>
    <InlineData("RadioButton1", "Loadedfrm")>
    <InlineData("RadioButton2", "Removedfrm")>
    Public Sub AFileThatIsNotThereIsReportedAndNoConfirmationShows(ByVal choice As String, ByVal confirmation As String)
        ' Without the template, adding has nothing to copy, and removing has nothing to delete
        ' because the copy was never made.
        File.Delete(template)
        Choose(choice)
        ' A non-Nothing result shows that a message box came up to report the error.
        Assert.NotNull(Press(main, "Button1"))
        Assert.False(File.Exists(startupCopy))
        Assert.True(main.Visible)
        Assert.Null(Application.OpenForms(confirmation))
    End Sub
End Class
