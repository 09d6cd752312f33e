''' <summary>
''' Copies WordTalk.dot from the program's folder into the current user's Word startup folder, or
''' deletes it from there, depending on the checked radio button. It then hides itself and shows a
''' confirmation form. Button2 closes this form without changing anything.
''' </summary>
Public Class WordTalkfrm

    Private Sub WordTalkfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A failed copy or delete is reported, and this form stays open.
        On Error GoTo Failed
        Dim AppDataFolder As String
        Dim startupFolder As String
        ' The AppData path comes from the per-user Shell Folders key, so only this user's Word is
        ' affected.
        AppDataFolder = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "AppData", 0)
        startupFolder = AppDataFolder & "\Microsoft\Word\Startup"

        If RadioButton1.Checked = True Then

            FileCopy(My.Application.Info.DirectoryPath & "\WordTalk.dot", startupFolder & "\WordTalk.dot")
            Me.Hide()
            Loadedfrm.Show()
        End If

        ' If neither button is checked, neither block runs and the form stays open.
        If RadioButton2.Checked = True Then
            Kill(startupFolder & "\WordTalk.dot")
            Me.Hide()
            Removedfrm.Show()
        End If
        Exit Sub

Failed:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
