''' <summary>
''' Closes the about dialog when its OK button is clicked.
''' </summary>
Public Class frmAbout

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
