Imports System.Globalization
Imports System.Text
Imports MySql.Data.MySqlClient
''' <summary>
''' Shared helpers: number and date formats, catalogue lookups (code &lt;-&gt; text) and grid/screen helpers.
''' Amounts shown to the user follow the current culture; amounts written to SQL/JSON use ".".
''' </summary>
Public Module funciones

#Region "Números"
    ''' <summary>
    ''' Rounds valor to decimales (half away from zero). Modo 0: the rounded Double, for arithmetic and
    ''' for SQL through PrepararMontosDBLparaDB. Modo 1: display text with thousands separators and
    ''' exactly decimales decimals in the current culture (1234.5, 2 -> "1.234,50" in es-VE).
    ''' </summary>
    Public Function My_Formati(valor As Double, decimales As Integer, Optional modo As Integer = 0) As Object
        If modo = 1 Then Return valor.ToString("N" & decimales, CultureInfo.CurrentCulture)
        Return Double.Parse(valor.ToString("F" & decimales, CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Number text read from the DB or typed with "." or ",": the same text with the current culture's decimal separator.</summary>
    Public Function Reemplazardecimales(texto As String) As String
        Dim sep As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Return texto.Replace(".", sep).Replace(",", sep)
    End Function

    ''' <summary>Char code of the current culture's decimal separator (a typed "." or "," becomes it).</summary>
    Public Function Cambiadecimales(tecla As Char) As Integer
        Return AscW(CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
    End Function

    ''' <summary>An amount as SQL/JSON number text: "." decimals, no thousands separators.</summary>
    Public Function PrepararMontosDBLparaDB(valor As Double) As String
        Return valor.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A summed quantity for display: thousands separators and only the decimals it has (up to 3).</summary>
    Public Function FormatearTotalesenCantidades(cantidad As String) As String
        Return CDbl(cantidad).ToString("#,##0.###", CultureInfo.CurrentCulture)
    End Function

    Private ReadOnly Unidades() As String = {"", "UNO", "DOS", "TRES", "CUATRO", "CINCO", "SEIS", "SIETE", "OCHO", "NUEVE", "DIEZ",
        "ONCE", "DOCE", "TRECE", "CATORCE", "QUINCE", "DIECISEIS", "DIECISIETE", "DIECIOCHO", "DIECINUEVE", "VEINTE",
        "VEINTIUNO", "VEINTIDOS", "VEINTITRES", "VEINTICUATRO", "VEINTICINCO", "VEINTISEIS", "VEINTISIETE", "VEINTIOCHO", "VEINTINUEVE"}
    Private ReadOnly Decenas() As String = {"", "", "", "TREINTA", "CUARENTA", "CINCUENTA", "SESENTA", "SETENTA", "OCHENTA", "NOVENTA"}
    Private ReadOnly Centenas() As String = {"", "CIENTO", "DOSCIENTOS", "TRESCIENTOS", "CUATROCIENTOS", "QUINIENTOS", "SEISCIENTOS", "SETECIENTOS", "OCHOCIENTOS", "NOVECIENTOS"}

    ''' <summary>Amount in Spanish words for documents: 1234.56 -> "MIL DOSCIENTOS TREINTA Y CUATRO CON 56/100".</summary>
    Public Function Num2Text(monto As Double) As String
        Dim centimos As Long = CLng(Math.Round(Math.Abs(monto) * 100, MidpointRounding.AwayFromZero))
        Dim entero As Long = centimos \ 100
        Return If(entero = 0, "CERO", EnLetras(entero)) & " CON " & (centimos Mod 100).ToString("00") & "/100"
    End Function

    Private Function EnLetras(n As Long) As String
        If n >= 1000000 Then
            Dim m As Long = n \ 1000000
            Return (If(m = 1, "UN MILLON", EnLetras(m) & " MILLONES") & " " & EnLetras(n Mod 1000000)).Trim
        End If
        If n >= 1000 Then
            Dim m As Long = n \ 1000
            Return (If(m = 1, "MIL", EnLetras(m) & " MIL") & " " & EnLetras(n Mod 1000)).Trim
        End If
        If n = 100 Then Return "CIEN"
        If n > 100 Then Return (Centenas(CInt(n \ 100)) & " " & EnLetras(n Mod 100)).Trim
        If n < 30 Then Return Unidades(CInt(n))
        Return Decenas(CInt(n \ 10)) & If(n Mod 10 > 0, " Y " & Unidades(CInt(n Mod 10)), "")
    End Function

    ''' <summary>Description or code text made safe for JSON/SQL literals: quotes and backslashes removed.</summary>
    Public Function ReemP(texto As String) As String
        Return texto.Replace("\", "").Replace("""", "").Replace("'", "")
    End Function
#End Region

#Region "Fechas"
    ''' <summary>Date of the house text format dd/MM/yyyy (main.LblFecaja), whatever the culture.</summary>
    Public Function EformatTime(fecha As String) As Date
        Return Date.ParseExact(fecha, "dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>True when the current culture writes dates month first (grids then use MM/dd/yyyy); callers pass a sample date text, the culture decides.</summary>
    Public Function EF_fechas(fecha As String) As Boolean
        Return CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.TrimStart.StartsWith("M", StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function Inicio_del_Mes(fecha As Date) As Date
        Return New Date(fecha.Year, fecha.Month, 1)
    End Function

    Public Function Fin_del_Mes(fecha As Date) As Date
        Return New Date(fecha.Year, fecha.Month, Date.DaysInMonth(fecha.Year, fecha.Month))
    End Function

    Public Function Inicio_del_Año(fecha As Date) As Date
        Return New Date(fecha.Year, 1, 1)
    End Function

    Public Function Fin_del_Año(fecha As Date) As Date
        Return New Date(fecha.Year, 12, 31)
    End Function

    ''' <summary>Spanish month name, 1 = "Enero".</summary>
    Public Function Dev_Mes(mes As Integer) As String
        Return {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}(mes - 1)
    End Function
#End Region

#Region "Catálogos"
    ' Product types: the text stored with each sold line (docventas.dv_cce) and in the product catalogue.
    ' 4 "Producto Vendido" and 5 "Servicio" carry no stock.
    Private ReadOnly TiposProducto() As String = {"Producto", "Combo", "Paquete", "Producción", "Producto Vendido", "Servicio"}
    ' Units of measure (productos.pmedida, docventas.dv_medida code); UNI is counted in whole units.
    Private ReadOnly UnidadesMedida() As String = {"UNI", "KG"}
    ' Places (npide.ntipoi; ventas ftransporte): M, B, D, R by first letter.
    Private ReadOnly Puestos() As String = {"Mesa", "Barra", "Delivery", "Rapida"}
    ' Official document types (ventas.ftipo): 0-2 sales documents, 5 administrative.
    Private ReadOnly TiposDocs() As String = {"FCT", "NCD", "NDB", "NTE", "COB", "ADM"}
    Friend ReadOnly TiposJuridicos() As String = {"Persona Natural", "Persona Jurídica"}

    ''' <summary>Customer ID types offered in Pagos: the country's fiscal ID (IDpais), Cédula, Pasaporte.</summary>
    Friend Function TiposIdentifica() As String()
        Return {IDpais.ToString, "Cédula", "Pasaporte"}
    End Function

    ''' <summary>Taxpayer kinds by country, as Pagos fills cmbcontribuye (none for other countries).</summary>
    Friend Function TiposContribuye() As String()
        Select Case MyCodeCountry
            Case 170, 218 : Return {"Simplificado", "Común"}
            Case 32 : Return {"I = Responsable Inscripto", "N = No Responsable", "M = Monotributista", "E = Exento",
                "F = Consumidor Final", "T = Monotributista Social", "P = Monotributo Trabajador Independiente Promovido", "U = No Categorizado"}
        End Select
        Return {}
    End Function

    ''' <summary>Item i of lista, or "" when out of range.</summary>
    Private Function DeLista(lista() As String, i As Integer) As String
        If i < 0 Or i > lista.Length - 1 Then Return ""
        Return lista(i)
    End Function

    ''' <summary>Index of texto in lista (0 when absent, the first option).</summary>
    Friend Function EnLista(lista() As String, texto As String) As Integer
        Return Math.Max(Array.IndexOf(lista, texto), 0)
    End Function

    Public Function DevTipoProdSTR(tipo As Integer) As String
        Return DeLista(TiposProducto, tipo)
    End Function

    Public Function DevTipoProdVendidoSTR(tipo As Integer) As String
        Return DeLista(TiposProducto, tipo)
    End Function

    Public Function DevUniMedidaStr(codigo As Integer) As String
        Return DeLista(UnidadesMedida, codigo)
    End Function

    ''' <summary>Decimals a quantity in this unit is shown with: UNI 0, weights and measures 3.</summary>
    Public Function DevFormatoUnidadINT(unidad As String) As Integer
        If unidad.Trim.ToUpper = "UNI" Then Return 0
        Return 3
    End Function

    Public Function DevPuestoEspacioSTR(tipo As Integer) As String
        Return DeLista(Puestos, tipo)
    End Function

    ''' <summary>Place code from its letter: M Mesa 0, B Barra 1, D Delivery 2, R Rapida 3.</summary>
    Public Function DevTiposPuestosINT(letra As Char) As Integer
        Return Array.FindIndex(Puestos, Function(p) p.StartsWith(letra, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Function DevJuridicoSTR(codigo As Integer) As String
        Return DeLista(TiposJuridicos, codigo)
    End Function

    Public Function DevIdentificaSTR(codigo As Integer) As String
        Return DeLista(TiposIdentifica, codigo)
    End Function

    Public Function DevContribuyeSTR(codigo As Integer) As String
        Return DeLista(TiposContribuye, codigo)
    End Function

    Public Function DevTipoDocsOficialSTR(tipo As Byte) As String
        Return DeLista(TiposDocs, tipo)
    End Function

    ''' <summary>Official type of a document code (FCT 0, NCD 1, NDB 2, NTE 3, COB 4, ADM 5); 255 when unknown.</summary>
    Public Function DevTipoDocsOficialByte(tipo As String) As Byte
        Dim i As Integer = Array.IndexOf(TiposDocs, tipo.Trim.ToUpper)
        If i < 0 Then Return 255
        Return CByte(i)
    End Function

    ''' <summary>Document kind under which lines and payments are stored (docventas.dv_freenow, ispagos.stipodoc): 1 a return (NCD), else 0.</summary>
    Public Function DevTipoDocumentoSoloPagosByte(tipo As String) As Byte
        If tipo.Trim.ToUpper = "NCD" Then Return 1
        Return 0
    End Function

    ''' <summary>Name of a department (tipo 0) or brand (tipo 1) by id; "" when not found.</summary>
    Public Function DevolverDepartayMarcaSTR(tipo As Integer, id As Integer) As String
        Dim sql As String = If(tipo = 0, "select dnombre from departamentos where did=@id", "select mnombre from marcas where mid=@id")
        Return LeerValor(sql, id, "").ToString
    End Function

    ''' <summary>Current unit cost of a product (productos.pcosto); 0 when not found.</summary>
    Public Function DevPcostoProducto(codigo As String) As Double
        Return CDbl(LeerValor("select pcosto from productos where pcode=@id", codigo, 0.0))
    End Function

    ''' <summary>Current unit cost of a service (servicios.scosto); 0 when not found.</summary>
    Public Function DevPcostoServicio(codigo As String) As Double
        Return CDbl(LeerValor("select scosto from servicios where scode=@id", codigo, 0.0))
    End Function

    ''' <summary>First column of the first row of sql (@id = id), on its own connection so the shared CoN/MyData of the caller stay untouched.</summary>
    Private Function LeerValor(sql As String, id As Object, siNo As Object) As Object
        Dim cs As New MySqlConnectionStringBuilder With {.Server = Ser_localHost, .Database = DBGlobal, .UserID = UserDordaBexRoot, .Password = PassDordaBexRoot}
        Try
            Using cn As New MySqlConnection(cs.ToString), cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@id", id)
                cn.Open()
                Dim r As Object = cmd.ExecuteScalar()
                If r Is Nothing OrElse IsDBNull(r) Then Return siNo
                Return r
            End Using
        Catch ex As MySqlException
            Return siNo
        End Try
    End Function
#End Region

#Region "Pantalla"
    ''' <summary>True when a form with this name is open.</summary>
    Public Function FormIsOpenYet(nombre As String) As Boolean
        For Each f As Form In Application.OpenForms
            If String.Equals(f.Name, nombre, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    ''' <summary>Windows open to the user: the visible ones (a finished print leaves Mono's hidden status window in OpenForms).</summary>
    Public Function VentanasAbiertas() As Integer
        Return Application.OpenForms.Cast(Of Form).Count(Function(f) f.Visible)
    End Function

    Public Sub ColorearUnaLinea(grid As DataGridView, fila As Integer, color As Color)
        grid.Rows(fila).DefaultCellStyle.BackColor = color
    End Sub

    ''' <summary>Alternate rows get this back colour.</summary>
    Public Sub ColorearInterFilas(grid As DataGridView, color As Color)
        grid.AlternatingRowsDefaultCellStyle.BackColor = color
    End Sub

    ''' <summary>Scrolls the grid to its last row.</summary>
    Public Sub Grid_Autoscrolling(grid As DataGridView)
        If grid.RowCount > 0 Then grid.FirstDisplayedScrollingRowIndex = grid.RowCount - 1
    End Sub
#End Region
End Module
