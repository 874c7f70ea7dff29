' Handles Button3's click by calling Show on keyterms, nothing else.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        keyterms.Show()
    End Sub

End Class
