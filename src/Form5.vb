''' <summary>
''' A form whose Button1 click handler simply closes the form.
''' </summary>
Public Class Form5
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
