''' <summary>
''' Shown through its default instance after the template is deleted.
''' </summary>
Public Class Removedfrm

    Private Sub Removedfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Hides, then closes the main form, which ends the application.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        WordTalkfrm.Close()
    End Sub
End Class
