Imports MySql.Data.MySqlClient
''' <summary>
''' Suppliers: creation, credit balance documents, branch replication and the small SQL helpers
''' that the supplier screens (proveedor, PagoProveedores, compraspro, Gastos...) share.
''' </summary>
Public Module modproveedores
    ''' <summary>Credit-balance column of proveedores per currency index (0 Mone, 1 Monex1, 2 Monex2).</summary>
    Private ReadOnly ColSaldo As String() = {"ssaldoa", "ssaldob", "ssaldoc"}

    ''' <summary>Runs one statement with @p0, @p1, ... on the program's database: the rows it changed, -1 on any error.</summary>
    Friend Function EjecutarProv(sql As String, ParamArray valores() As Object) As Integer
        If Not ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) Then Return -1
        Try
            PrepararComando(sql, valores)
            Return MyCommand.ExecuteNonQuery()
        Catch ex As Exception
            Return -1
        Finally
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
        End Try
    End Function

    ''' <summary>Rows of one query with @p0, @p1, ...; an empty table when it fails.</summary>
    Friend Function ConsultarProv(sql As String, ParamArray valores() As Object) As DataTable
        Dim t As New DataTable
        If Not ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) Then Return t
        Try
            PrepararComando(sql, valores)
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(t)
        Catch ex As Exception
        Finally
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
        End Try
        Return t
    End Function

    Private Sub PrepararComando(sql As String, valores() As Object)
        MyCommand.Connection = CoN
        MyCommand.CommandText = sql
        MyCommand.Parameters.Clear()
        For i As Integer = 0 To valores.Length - 1
            MyCommand.Parameters.AddWithValue("@p" & i, valores(i))
        Next
    End Sub

    ''' <summary>
    ''' Inserts a supplier (Archivo > Nuevo of proveedor). The RIF is stored upper case without
    ''' hyphens, as the edit stores it; fecha (cash-register date) is its first order date.
    ''' idProveedor 0 lets the database number it; svarios and sfreemain are passed as "" and 0.
    ''' </summary>
    Public Function CrearProveedorNuevo(idProveedor As Integer, rif As String, nombre As String, observa As String, direccion As String,
                                        telefono As String, correo As String, correo1 As String, vendedor As String, web As String,
                                        cuenta1 As String, cuenta2 As String, banco1 As String, banco2 As String, importante As String,
                                        varios As String, codigoInterno As Integer, montoRetener As String, diasCredito As Integer,
                                        frecVisita As Integer, frecDespacho As Integer, fecha As String, libre As Integer) As Boolean
        Return EjecutarProv("INSERT INTO proveedores (sproid, srif, snombre, sobserva, sdireccion, stelefono, scorreo, scorreo1, svendedor, spaginaweb, " &
                            "scuenta1, scuenta2, sbanco1, sbanco2, otros, svarios, scodeint, smontorettax, sdaycredit, sfrecvisit, sfrecdesp, slasdateped, sfreemain) " &
                            "VALUES (NULLIF(@p0,0), @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22)",
                            idProveedor, Replace(Trim(rif.ToUpper), "-", ""), nombre, observa, direccion, telefono, correo, correo1, vendedor,
                            Strings.Left(web, 100), Strings.Left(cuenta1, 22), Strings.Left(cuenta2, 22), Strings.Left(banco1, 70), Strings.Left(banco2, 70),
                            Strings.Left(importante, 50), Strings.Left(varios, 100), codigoInterno, Val(montoRetener), diasCredito, frecVisita, frecDespacho,
                            FechaFormatedYMD(fecha), libre) > 0
    End Function

    ''' <summary>
    ''' Money paid out to raise a supplier's credit balance ("Ingreso de Saldo a Proveedor"). The
    ''' caller gives the amount in Mone; the user confirms or changes it in the currency moneda.
    ''' Only monto, concepto, fecha, the supplier, moneda, operator and station are used.
    ''' </summary>
    Public Function PrepararDocsEgresosNew(origen As Integer, destino As Integer, tipoSaldo As Integer, nroDoc As Integer, concepto As String,
                                           ref1 As String, ref2 As String, fecha As String, descuento As Double, monto As Double,
                                           imp1 As Double, imp2 As Double, imp3 As Double, imprimir As Boolean, idProv As Integer, rif As String,
                                           moneda As Integer, operador As String, estacion As String, tasa As Double, remoto As Boolean) As Boolean
        Dim cant As Double = PedirMontoSaldo(concepto, monto, moneda)
        If cant <= 0 Then Return False
        Return AjustarSaldoProveedor("E"c, idProv, rif, moneda, cant, concepto, fecha, operador, estacion)
    End Function

    ''' <summary>
    ''' Money returned by the supplier, lowering its credit balance ("Reintegro de Saldo a
    ''' Proveedor"); same use of the values as PrepararDocsEgresosNew.
    ''' </summary>
    Public Function PrepararDocsIngresosNew(origen As Integer, destino As Integer, montoPrevio As Double, concepto As String, ref1 As String,
                                            ref2 As String, fecha As String, descuento As Double, monto As Double, imp1 As Double, imp2 As Double,
                                            imp3 As Double, imprimir As Boolean, idProv As Integer, rif As String, moneda As Integer,
                                            operador As String, estacion As String, tasa As Double, remoto As Boolean) As Boolean
        Dim cant As Double = PedirMontoSaldo(concepto, monto, moneda)
        If cant <= 0 Then Return False
        If Not AjustarSaldoProveedor("I"c, idProv, rif, moneda, cant, concepto, fecha, operador, estacion) Then
            MsgBox("¡El monto supera el Saldo a Favor del proveedor en " & DevMonedaSTR(moneda) & "!", MsgBoxStyle.Exclamation, concepto)
            Return False
        End If
        Return True
    End Function

    ' Asks the amount in the currency moneda, offering the caller's amount (given in Mone) converted.
    Private Function PedirMontoSaldo(concepto As String, montoMone As Double, moneda As Integer) As Double
        Dim tasa As Double = If(moneda = 0, 1.0, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(moneda)))
        Dim sug As Double = If(tasa > 0, PriceInDifMoneyDownS(montoMone, tasa), montoMone)
        Dim txt As String = InputBox("Monto en " & DevMonedaSTR(moneda), concepto, My_Formati(sug, decTot))
        If Not IsNumeric(Reemplazardecimales(txt)) Then Return 0
        Return CDbl(Reemplazardecimales(txt))
    End Function

    ''' <summary>
    ''' Moves a supplier's credit balance in currency moneda by monto: tipo "E" (egreso) raises
    ''' it, "I" (ingreso) lowers it and is refused when monto exceeds the balance. The document is
    ''' recorded in docsdineroproveedor. True when both were written.
    ''' </summary>
    Public Function AjustarSaldoProveedor(tipo As Char, idProv As Integer, rif As String, moneda As Integer, monto As Double, concepto As String,
                                          fecha As String, operador As String, estacion As String) As Boolean
        Dim col As String = ColSaldo(moneda)
        Dim signo As Double = If(tipo = "E"c, 1.0, -1.0)
        If EjecutarProv("UPDATE proveedores SET " & col & "=" & col & "+@p0 WHERE sproid=@p1 AND " & col & "+@p0>=0", signo * monto, idProv) <= 0 Then Return False
        Return EjecutarProv("INSERT INTO docsdineroproveedor (ddtipo, ddfecha, ddconcepto, ddidprov, ddrif, ddmonto, ddmoneda, ddtasa, ddoperador, ddestacion) " &
                            "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)",
                            tipo.ToString, FechaFormatedYMD(fecha), concepto, idProv, rif, monto, moneda,
                            If(moneda = 0, 1.0, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(moneda))), operador, estacion) > 0
    End Function

    ''' <summary>
    ''' Sends a change to the branch server (Suc_localHost/Suc_Global): op 2 runs the SQL text
    ''' given for the table named in clave; op 8 copies the local supplier whose RIF is clave.
    ''' </summary>
    Public Function EntornoSucursalPrepara(op As Integer, clave As String, sql As String, n As Integer, remoto As Boolean) As Boolean
        If op = 8 Then
            Dim t As DataTable = ConsultarProv("SELECT * FROM proveedores WHERE replace(srif,'-','')=@p0", Replace(clave, "-", ""))
            If t.Rows.Count = 0 Then Return False
            Dim cols As New List(Of String), vals As New List(Of String)
            For Each c As DataColumn In t.Columns
                If c.ColumnName = "sproid" Then Continue For
                cols.Add(c.ColumnName)
                Dim v As Object = t.Rows(0)(c)
                vals.Add(If(IsDBNull(v), "NULL", "'" & MySqlHelper.EscapeString(If(TypeOf v Is Date, FechaFormatedYMD(v), Replace(v.ToString, ",", "."))) & "'"))
            Next
            sql = "INSERT INTO proveedores (" & String.Join(",", cols) & ") VALUES (" & String.Join(",", vals) & ");"
        ElseIf op <> 2 Then
            Return False
        End If
        Return Module1.CrearVariosSuc(Suc_localHost.ToString, UserDordaBexRoot, PassDordaBexRoot, Suc_Global.ToString, sql, 0)
    End Function

    ''' <summary>True when this branch reaches the main server (Suc_localHost/Suc_Global).</summary>
    Public Function CheckRutaMainInSucursales() As Boolean
        Dim ok As Boolean = ConectaLe3(Suc_localHost.ToString, UserDordaBexRoot, PassDordaBexRoot, Suc_Global.ToString)
        CN_Close(CoNsus)
        Return ok
    End Function

    ''' <summary>Shows an error of the program and appends it to RutaLocal\errores.log.</summary>
    Public Sub Errores_locales(numero As Integer, mensaje As String, donde As String)
        Try
            IO.File.AppendAllText(IO.Path.Combine(RutaLocal.ToString, "errores.log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & numero & vbTab & donde & vbTab & mensaje & vbCrLf)
        Catch ex As Exception
        End Try
        MsgBox(mensaje, MsgBoxStyle.Critical, donde)
    End Sub
End Module
