' Bundles four string properties into one value-type record with no behaviour of its own.
Imports System.Drawing.Printing
Imports System.Security
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports System.Web.UI
Imports System.Xml.XPath
Imports DPFP.Capture
Imports DPFP
Imports DPFP.Processing
''' <summary>
''' Assignment copies the structure; unset properties remain Nothing.
''' </summary>
Public Structure DatosItemsLocal

    Public Property Codigo() As String
    Public Property Titulo() As String
    Public Property Depart() As String
    Public Property RutaImagen() As String

End Structure
