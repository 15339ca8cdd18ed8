' Lets the form close only while Cmdsalvar is disabled, and otherwise warns the user and cancels
' the close.
Imports MySql.Data.MySqlClient
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
        ' Close runs Cliente_FormClosing first, and Dispose follows under the same condition that
        ' lets that handler allow the close.
        If Cmdsalvar.Enabled = False Then Me.Dispose()
    End Sub
    Private Sub Cliente_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Setting e.Cancel to True keeps the form open while Cmdsalvar remains enabled.
        If Cmdsalvar.Enabled = False Then
            e.Cancel = False
        Else
            MsgBox("¡No puede cerrar esta ventana hasta Finalizar las modificaciones!", vbCritical, "Clientes")
            e.Cancel = True
        End If

    End Sub

End Class
