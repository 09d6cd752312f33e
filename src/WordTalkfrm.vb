Public Class WordTalkfrm

    Private Sub WordTalkfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A failed copy or delete is skipped silently, and the confirmation form still appears.
        On Error Resume Next
        Dim HomeDirectory As String
        Dim startup1 As String
        ' Returns 0 when the AppData value is absent.
        HomeDirectory = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "AppData", 0)
        startup1 = HomeDirectory & "\Microsoft\Word\Startup"

        ' With neither option checked, nothing happens and this form stays open.
        If RadioButton1.Checked = True Then

            FileCopy("c:\Program Files\WordTalk\WordTalk.dot", startup1 & "\WordTalk.dot")
            Me.Hide()
            Loadedfrm.Show()
        End If

        If RadioButton2.Checked = True Then
            Kill(startup1 & "\WordTalk.dot")
            Me.Hide()
            Removedfrm.Show()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
