Public Class FormSplash

    ' The rest of the program is not part of this project: closing the splash ends it,
    ' as the activation window is hidden by then.
    Private Sub FormSplash_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        End
    End Sub

End Class
