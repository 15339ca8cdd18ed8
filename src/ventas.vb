<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any Handles clause in another Partial part of ventas attach to
    ''' whatever object this field holds, so assigning a new item here moves those handlers to it
    ''' and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents MnuConsult2 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents MnuConsult3 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A TableLayoutPanel positions each child by its row and column cell rather than by its
    ''' Location, so moving a control means changing its cell.
    ''' </summary>
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the Label fields around it, this is a TextBox, so the user can edit its Text and code
    ''' reading it must expect typed input.
    ''' </summary>
    Friend WithEvents TxtRif As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The prefixes do not match the types here: LblNcliente is a TextBox, while TxtTelV and
    ''' TxtDirv below are Labels, so code must use the members of the declared type.
    ''' </summary>
    Friend WithEvents LblNcliente As System.Windows.Forms.TextBox
    Friend WithEvents TxtTelV As System.Windows.Forms.Label
    Friend WithEvents TxtDirv As System.Windows.Forms.Label
    Friend WithEvents LblContribuyente As System.Windows.Forms.Label
    Friend WithEvents LblIdentifica As System.Windows.Forms.Label
    Friend WithEvents LblJuridico As System.Windows.Forms.Label
    Friend WithEvents LblEmail As System.Windows.Forms.Label
    Friend WithEvents lblidcl As System.Windows.Forms.Label
    ''' <summary>
    ''' These are display Labels, so any value read back from their Text is a String and must be
    ''' converted before arithmetic.
    ''' </summary>
    Friend WithEvents lblsiniva As System.Windows.Forms.Label
    Friend WithEvents lblagente As System.Windows.Forms.Label
    Friend WithEvents LblMensaje As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbligtf As System.Windows.Forms.Label
    Friend WithEvents lblretiroefec As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Converting this Text with CDbl follows the current culture, so a text like 12,50 gives 12.5
    ''' only where the comma is the decimal separator.
    ''' </summary>
    Friend WithEvents LBLSUBtotal As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel raises LinkClicked for clicks on the link area, separately from the general
    ''' Click event.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblpedido As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblrecarga As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblmoneda As System.Windows.Forms.Label
    Friend WithEvents lblcard As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblrenglon As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbltotalarticulos As System.Windows.Forms.Label
    Friend WithEvents lbldesc As System.Windows.Forms.Label
    Friend WithEvents lblimpuestos As System.Windows.Forms.Label
    Friend WithEvents lbldesproTot As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' LbltotalventaClon and Lbltotalventa are separate Label objects, so setting Text on one
    ''' leaves the other unchanged.
    ''' </summary>
    Friend WithEvents LbltotalventaClon As System.Windows.Forms.Label
    Friend WithEvents LbllaotraMoneda As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Lbltotalventa As System.Windows.Forms.Label
    Friend WithEvents lblprr As System.Windows.Forms.Label
    Friend WithEvents lbldespro As System.Windows.Forms.Label
    Friend WithEvents lbldpor As System.Windows.Forms.Label
    Friend WithEvents lbliva As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolStripMenuItem raises Click when the user chooses it from its menu.
    ''' </summary>
    Friend WithEvents IniciarPruebasDeRobotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblQtyPiezas As System.Windows.Forms.Label
    Friend WithEvents mnubuscardeparta As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripButton raises Click only while it is Enabled.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tleditprod As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Class-level Dim fields are Private, yet every Partial part of ventas shares them; they start
    ''' at 0, False or Nothing until assigned and keep their values for the life of this form
    ''' instance.
    ''' </summary>
    Dim IPrecio1 As Double, IPrecio2 As Double, IPrecio3 As Double, IPrecio4 As Double, IPrecio5 As Double
    ''' <summary>
    ''' Slrow starts at 0, so its value alone cannot tell whether it was ever assigned or was set to
    ''' 0.
    ''' </summary>
    Dim Slrow As Integer

End Class
