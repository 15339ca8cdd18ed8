Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class TiendaVirtualForm
    Inherits System.Windows.Forms.Form

    'Requerido por el Dise˝ador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so methods can attach to these controls' events through Handles
    ''' clauses; Friend makes them reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents Label114 As Label
    Friend WithEvents Txtprecio4 As TextBox
    Friend WithEvents Label115 As Label
    Friend WithEvents TxtVendedorPedido As TextBox
    Friend WithEvents Label116 As Label

End Class
