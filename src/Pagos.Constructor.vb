' Builds the payment form by creating its designer controls, and tears it down by releasing the
' designer's component container before the base form's own cleanup.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports Restaurant.ClsFiscalPr_3nh
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports com.php
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Net.NetworkInformation
Imports System.Web.Script.Serialization

Partial Public Class Pagos
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim Nlimit As Integer = 0
    ''' <summary>
    ''' A new instance is created for each form, when the fields are initialised, before the
    ''' constructor body runs.
    ''' </summary>
    Dim Esther As New Prod_listados
    Dim Sipalivvoscobro As Boolean = False
    Dim LaTipoMone As Integer = 0
    Dim Sieditars As Boolean = False
    Friend AlertadePagoPrevio As Byte = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped during finalizer cleanup, or when the designer created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
