''' <summary>
''' Main window: its Load fills the address list from config.xml, and Options saves the dialog's
''' outcome back to it.
''' </summary>
Public Class frmMain
    Dim XMLOps As New clsXMLOps

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        XMLOps.ConfigLoad()
    End Sub

    Private Sub cmdOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOptions.Click
        frmOptions.ShowDialog()
        XMLOps.ConfigSave()
    End Sub
End Class
