Imports MySql.Data.MySqlClient
''' <summary>Customers of the sales documents (clientes): lookup for Pagos and creation of new ones.</summary>
Public Module modfacturar
    ''' <summary>
    ''' The customer as "|" fields, "" when not found. op 0 by id, 1 by RIF/ID (dots and dashes ignored),
    ''' 2 by membership. Fields: 0 id, 1 name, 2 RIF, 3 address, 4 phone, 5 email, 6 debt (opening debt plus
    ''' pending credit documents), 7 balance A, 8 credit limit, 9 juridical, 10 ID type, 11 taxpayer, 12 active,
    ''' 13 extra data, 14 last purchase date, 15 balance B, 16 balance C, 17 overdue documents, 18 membership.
    ''' </summary>
    Public Function ObtenerDatosdeClientes(clave As String, op As Integer) As String
        Dim donde As String = "c.cid=@k"
        If op = 1 Then donde = "replace(replace(c.crif,'-',''),'.','')=@k"
        If op = 2 Then donde = "c.cmembresia=@k"
        If op = 1 Then clave = Replace(Replace(Trim(clave), "-", ""), ".", "")
        Dim t As New DataTable
        Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
              da As New MySqlDataAdapter("select c.*, c.cdeuda+ifnull(sum(v.fpco),0) deuda, count(if(v.fvence<curdate(),1,null)) vencidos from clientes c " &
                  "left join ventas v on v.fclienterif=c.crif and v.fcondicion='CREDITO' and v.fpco>0 where " & donde & " group by c.cid limit 1", cn)
            da.SelectCommand.Parameters.AddWithValue("@k", clave)
            da.Fill(t)
        End Using
        If t.Rows.Count = 0 Then Return ""
        Dim r As DataRow = t.Rows(0)
        Return String.Join("|", r("cid"), r("cnombre"), r("crif"), r("cdireccion"), r("ctelefono"), r("cemail"), r("deuda"), r("csaldoa"), r("climite"),
            r("cjuridico"), r("cidentifica"), r("ccontribuye"), r("cactivo"), r("cextradatos"), r("cfechaulcompra"), r("csaldob"), r("csaldoc"),
            r("vencidos"), r("cmembresia"))
    End Function

    ''' <summary>Creates customer rif with the given data (id 0 = the next one); True when it was stored.</summary>
    Public Function CrearClienteNuevo(id As Integer, rif As String, nombre As String, direccion As String, ciudad As String, estado As String,
            telefono As String, email As String, contacto As String, activo As Integer, limite As Double, observa As String, deuda As Double,
            saldoa As Double, saldob As Double, saldoc As Double, telefono2 As String, celular As String, fax As String, web As String, zona As String,
            diascredito As Integer, membresia As String, descuento As Double, tipoprecio As Integer, compras As Double, ultimacompra As Double,
            puntos As Double, vendedor As Integer, grupo As Integer, retencion As Double, fechanac As String, referido As String, notas As String,
            contribuye As Integer, identifica As Integer, juridico As Integer, extradatos As String, otros As String) As Boolean
        Dim v As Object() = {id, rif, nombre, direccion, ciudad, estado, telefono, email, contacto, activo, limite, observa, deuda, saldoa, saldob, saldoc,
            telefono2, celular, fax, web, zona, diascredito, membresia, descuento, tipoprecio, compras, ultimacompra, puntos, vendedor, grupo, retencion,
            fechanac, referido, notas, contribuye, identifica, juridico, extradatos, otros}
        Dim campos As String = "cid,crif,cnombre,cdireccion,cciudad,cestado,ctelefono,cemail,ccontacto,cactivo,climite,cobserva,cdeuda,csaldoa,csaldob,csaldoc," &
            "ctelefono2,ccelular,cfax,cweb,czona,cdiascredito,cmembresia,cdescuento,ctipoprecio,ccompras,cultimacompra,cpuntos,cvendedor,cgrupo,cretencion," &
            "cfechanac,creferido,cnotas,ccontribuye,cidentifica,cjuridico,cextradatos,cotros"
        Try
            Using cn As New MySqlConnection(CadenaConexion(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal)),
                  cmd As New MySqlCommand("insert into clientes (" & campos & ") values (" & String.Join(",", v.Select(Function(x, i) "@p" & i)) & ")", cn)
                For i As Integer = 0 To v.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, v(i))
                Next
                ' id 0 lets the table number the customer.
                cmd.Parameters("@p0").Value = If(id = 0, DBNull.Value, CObj(id))
                cn.Open()
                Return cmd.ExecuteNonQuery() = 1
            End Using
        Catch ex As MySqlException
            Return False
        End Try
    End Function
End Module
