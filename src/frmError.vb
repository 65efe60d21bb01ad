''' <summary>
''' Error dialog filled by clsXMLOps; its Close button dismisses it.
''' </summary>
Public Class frmError

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
