Imports MySql.Data.MySqlClient
''' <summary>
''' Digital invoicing: which provider (FctDig_*) is configured, and the sending of a stored sale document to it.
''' </summary>
Public Module FctDigital
    ''' <summary>Provider names, as the settings record names them in field CampoProveedor.</summary>
    Public ReadOnly ProveedoresDigitales() As String = {"CGImprenta", "Serdimpre", "Unidigital"}
    Public Const CampoProveedor As Integer = 8
    ''' <summary>fuuid of a document that could not be registered on the platform (RventasNew counts them).</summary>
    Public Const FuuidContingencia As String = "contingencia1"

    Public Function NuevoProveedorDigital(nombre As String) As Object
        Select Case nombre
            Case "CGImprenta" : Return New FctDig_CGImprenta
            Case "Serdimpre" : Return New FctDig_Serdimpre
            Case "Unidigital" : Return New FctDig_Unidigital
        End Select
        Return Nothing
    End Function

    ''' <summary>The provider whose own settings file names it; "" when none is configured.</summary>
    Public Function ProveedorDigitalConfigurado() As String
        For Each nombre As String In ProveedoresDigitales
            Dim campos() As String = Split(NuevoProveedorDigital(nombre).OpenConfDfacture(), "||")
            If UBound(campos) >= CampoProveedor AndAlso campos(CampoProveedor) = nombre Then Return nombre
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Sends the stored sale document (ventas ftipo/numero and its docventas lines) to the configured provider:
    ''' FCT as invoice (FA), NTE as dispatch guide (GD). fuuid then keeps the control number the platform gave, or
    ''' FuuidContingencia when it could not be sent. MontosPagados/MontosPagadosDet: 11 entries in the providers'
    ''' order. True when sent.
    ''' </summary>
    Public Function EnviarVentaDigital(ftipo As String, numero As String, email As String, telefono As String,
            det_Pago As String, Cond_pago As Boolean, MontosPagados() As Double, MontosPagadosDet() As String,
            NmontoIGTF As Double, moneda As String, tasa As Double) As Boolean
        Dim v As DataRow = LeerTabla("select * from ventas where ftipo=@p0 and fnumero=@p1 order by fid desc limit 1", ftipo, numero).Rows(0)
        Dim lineas As DataTable = LeerTabla("select dv_qty,dv_code,dv_details,dv_priceunit,dv_taxid,dv_dctos,dv_cce from docventas " &
            "where dv_idpedido=@p0 and dv_dateseals=@p1 and dv_freenow=0 order by dv_id", v("fpedid"), v("fdate"))
        Dim grid As New DataGridView With {.AllowUserToAddRows = False, .ColumnCount = 17}
        For Each l As DataRow In lineas.Rows
            Dim fila As New DataGridViewRow
            fila.CreateCells(grid)
            fila.Cells(0).Value = l("dv_qty") : fila.Cells(1).Value = l("dv_code") : fila.Cells(2).Value = l("dv_details")
            fila.Cells(3).Value = l("dv_priceunit") : fila.Cells(5).Value = DevTaxNameSTR(l("dv_taxid"))
            fila.Cells(13).Value = l("dv_cce") : fila.Cells(16).Value = l("dv_dctos")
            grid.Rows.Add(fila)
        Next
        Dim bases() As Double = {v("fbase1"), v("fbase2"), v("fbase3"), v("fbase4"), v("fexento")}
        Dim impuestos() As Double = {v("fiva1"), v("fiva2"), v("fiva3"), 0, 0}
        Dim terceros(4) As Double
        Dim cliente As String = v("fclienten").ToString, direccion As String = v("fclientedir").ToString
        ' A guide goes from this company to the customer (origin and destination names and addresses).
        Dim esGuia As Boolean = ftipo = "NTE"
        Dim letra As String = If(esGuia, "d", "a")
        Dim control As String = ""
        Dim prov As Object = NuevoProveedorDigital(ProveedorDigitalConfigurado())
        ' Without a provider or a session with the service the document is kept as contingency, untouched.
        If prov IsNot Nothing AndAlso prov.CheckConnectionion() Then
            Try
                ' The provider takes the document's number from the counter itself (Nrft "0"): the number
                ' FacturarLegal already took is handed back so the provider sends that same number.
                DisminuirNumbers(letra)
                Dim res As String = prov.ProcesaInvoice(If(esGuia, 3, 0), "0", "", det_Pago, "", grid, CDbl(v("ftotal")), 0,
                    CDbl(v("ftotal")) - impuestos.Sum, CDbl(v("fpdesc")), CDbl(v("fdescuento")), 0, CDbl(v("frecargo")), Cond_pago,
                    cliente, v("fclienterif").ToString, direccion, telefono, email, "", "",
                    FechaFormatedYMD(v("fdate")), If(IsDBNull(v("fvence")), "", FechaFormatedYMD(v("fvence"))),
                    If(esGuia, NombreEmpresa.ToString, v("fvende").ToString), If(esGuia, DirEmpresa.ToString, v("ftransporte").ToString),
                    If(esGuia, cliente, ""), MontosPagados, MontosPagadosDet, 0, If(esGuia, direccion, v("fmensaje").ToString), CInt(v("fpedid")),
                    bases, impuestos, terceros, terceros, "", NmontoIGTF, moneda, tasa)
                Dim partes() As String = Split(res & "|||", "|")
                ' The control number is asked by document type and number; the platform's document id if that fails.
                If partes(0) = "201" Then
                    control = prov.ObtenerNroControl(If(esGuia, "GD", "FA"), numero)
                    If control = "" Then control = partes(2)
                End If
            Catch
                control = ""
            Finally
                ' Refused or not sent, the number is back in the counter: the stored document keeps it.
                If CLng(LeerTabla("select cnumero from correlativos where letra=@p0", letra).Rows(0)(0)) < CLng(numero) Then AumentarNumbers(letra)
            End Try
        End If
        If control = "" Then control = FuuidContingencia
        LeerTabla("update ventas set fuuid=@p0 where fid=@p1", control, v("fid"))
        Return control <> FuuidContingencia
    End Function
End Module
