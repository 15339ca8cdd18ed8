' Holds the form's constructor, its disposal of designer components, and two read-only settings
' file paths built from shared module values.
Imports Microsoft.VisualBasic.ApplicationServices

Imports System.Net.Mail
Imports System.Web

Imports MySql.Data.MySqlClient
Imports System.Web.Script.Serialization
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode

Partial Public Class TiendaVirtualForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parts are joined with no separator added, so RutaMain and EmpFolder must already end
    ''' with a path separator.
    ''' </summary>
    Private ReadOnly Rutaprofilemain As String = ModMain.RutaMain.ToString() + ModMain.EmpFolder + "Servicios\vtsmainweb.inf"
    Private ReadOnly RutaprofilemainSet As String = ModMain.RutaMain.ToString() + ModMain.EmpFolder + "Servicios\vtsmainwebSet.inf"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still disposes even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
