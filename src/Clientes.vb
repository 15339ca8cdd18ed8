' Declares the controls and private state of a Windows Forms form, Clientes, which derives from
' Form and carries the designer-generated attribute. The controls are Friend WithEvents fields, so
' any method of the class can bind to their events with a Handles clause, and code in the same
' assembly can reach them directly. Being Partial, the class may be split across several
' declarations that compile into one type. After the controls come plain Integer, String and
' Boolean fields that start at their type defaults, plus a Prod_listados instance created whenever
' a form is constructed.
Imports MySql.Data.MySqlClient
Imports DPFP
Imports DPFP.Verification
Imports DPFP.Capture
Imports DPFP.Processing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields detaches Handles-bound
    ''' methods from the old control and attaches them to the new one, so handlers follow whatever
    ''' control the field holds at that moment.
    ''' </summary>
    Friend WithEvents TlAjustDeuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlSeeDocumentos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Dbpagohis is the only DataGridView among these fields; every other control declared here is
    ''' a toolstrip item, label, tab page or layout panel.
    ''' </summary>
    Friend WithEvents Dbpagohis As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' ToolStripButton10 is typed as a ToolStripDropDownButton despite its name, so it can open a
    ''' list of ToolStripMenuItem entries like those declared after it.
    ''' </summary>
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents HoyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstaSemanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MesActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MesAnteriorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SemestreActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AñoActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TodosLosPagosVinculadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbladonde As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlanularpago As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnexporthis As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlseepayway As System.Windows.Forms.ToolStripButton
    Friend WithEvents FuncionesAvanzadasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TlCambirTasaDivisa As System.Windows.Forms.ToolStripButton
    Friend WithEvents LblTasaCambioDeuda As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TlExporthis As System.Windows.Forms.ToolStripButton
    Friend WithEvents TlPrintHis As System.Windows.Forms.ToolStripButton
    Friend WithEvents RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Each Clon label pairs by name with one declared a few lines below (lbldocstotal,
    ''' lblpagadoinf, lblsaldoinf), but every one is a separate Label, so setting the text of one
    ''' leaves its partner unchanged.
    ''' </summary>
    Friend WithEvents lbldocstotalClon As System.Windows.Forms.Label
    Friend WithEvents lblpagadoinfClon As System.Windows.Forms.Label
    Friend WithEvents lblsaldoinfClon As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents lbldocstotal As System.Windows.Forms.Label
    Friend WithEvents lblsaldoinf As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblpagadoinf As System.Windows.Forms.Label
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PorCobrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CobradosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblsele As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblTitulDoc As System.Windows.Forms.Label
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnucusall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnucuscondeudas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucusconsaldoa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucusdeudaysaldoa As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private to Clientes, and each form instance gets its
    ''' own copies; the Integer fields start at 0 every time a form is created.
    ''' </summary>
    Dim Esnuevo As Integer
    Dim ItemsImpresos As Integer
    Dim maximoTotal As Integer
    Dim Page1 As Integer
    Dim Toacc As Integer
    Dim Slrow As Integer
    Dim Slrow1 As Integer
    Dim Slrow2 As Integer
    ''' <summary>
    ''' ListadoUno starts as Nothing rather than a string value, so calling an instance member such
    ''' as Length on it before assignment throws a NullReferenceException, while the &amp; operator
    ''' treats it as empty.
    ''' </summary>
    Dim ListadoUno As String
    ''' <summary>
    ''' Both Boolean flags start False on every new form and keep their values only for the life of
    ''' that instance.
    ''' </summary>
    Dim modiavanced As Boolean
    Dim MultiplesVendedores As Boolean
    ''' <summary>
    ''' Esther gives the country, legal-type and ID-type lists that the load reads.
    ''' </summary>
    Dim Esther As New Prod_listados

End Class
