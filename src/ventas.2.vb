' Builds the ventas form through InitializeComponent, releases its designer components on
' disposal, and declares form-level fields with starting values that nothing here reads.
Imports MySql.Data.MySqlClient
Imports ZXing
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports iTextSharp.text.pdf
Imports System.IO.Ports
Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim EditandoPrecioN As Boolean = False
    Dim MonedaAlgoritmo As Byte = 0


    Dim Pro As New Stock


    Dim MultiplesVendedores As Boolean = False

    Dim NedKey As Boolean = False

    Dim NoClear As Boolean = False

    Dim PrecioiPseudo As Short = 0
    Dim CantPseudo As Double = 1

    Dim NmoverHastaNewPedido As Boolean = False

    Friend ntqtyPiezas As Double = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only on an explicit Dispose, not from a finalizer, and only when the designer
        ' created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed whichever branch ran above.
        MyBase.Dispose(disposing)
    End Sub

End Class
