''' <summary>
''' Keeps product and service stock and sales counters up to date by issuing SQL updates against the
''' productos, servicios, combosS and trasladomain tables, and records each movement as a row in
''' Moveproducts. Most operations come as a Set_ method with a Des_ counterpart that moves the same
''' columns the other way, and combo variants load a code's components from combosS and apply factor
''' times ordered quantity to each component. The private fill methods copy one product row into the
''' class fields, and stock checks and the movement log read those fields right after, so a fill
''' must come before any read and each later fill overwrites them. Methods usually return 1 for
''' success, 2 when the requested quantity exceeds stock, and 3 (sometimes 0) for failure. Stock
''' goes from a location into pcomprometido when committed and from there into psalidasx when sold.
''' </summary>
Public Class stock
    ''' <summary>
    ''' Quantity in the main location (pexiste) of the last product filled; like every field here it
    ''' is overwritten by each call to Set_RellenarExistenciasLocales or
    ''' Set_RellenarExistenciasRemotas, so it is only meaningful right after a fill for the product
    ''' in question.
    ''' </summary>
    Dim lexist As Double
    ''' <summary>
    ''' ldep1 to ldep10 hold pdeposito1 to pdeposito10 in order; stock checks pick one by the site
    ''' code "D1" to "D10", and totals add all ten.
    ''' </summary>
    Dim ldep1 As Double
    Dim ldep2 As Double
    Dim ldep3 As Double
    Dim ldep4 As Double
    Dim ldep5 As Double
    Dim ldep6 As Double
    Dim ldep7 As Double
    Dim ldep8 As Double
    Dim ldep9 As Double
    Dim ldep10 As Double
    ''' <summary>
    ''' Committed quantity (pcomprometido); Get_ExistenceTotal leaves it out, but the product
    ''' movement log adds it into the final existence it records.
    ''' </summary>
    Dim lcomprmtd As Double
    ''' <summary>
    ''' Reset to zero on every fill and never loaded from a column, so it adds nothing to the
    ''' movement log's final existence sum.
    ''' </summary>
    Dim lapart As Double
    ''' <summary>
    ''' In-production quantity (pproduce), counted in the movement log's final existence.
    ''' </summary>
    Dim lprduc As Double
    ''' <summary>
    ''' pmoneydif as read by Val; written into the mmoney column of every movement row, including
    ''' service rows, which do not fill the fields and so carry the value from the last product
    ''' fill.
    ''' </summary>
    Dim lvmoney As Integer

    ''' <summary>
    ''' Loads one productos row by code into the class fields and returns True only when a row was
    ''' found and every numeric column converted. Fields are zeroed first, so a missing product
    ''' leaves them all at zero. A conversion error partway, such as a NULL column whose empty text
    ''' makes CDbl throw, leaves the fields assigned before it in place and returns False. The
    ''' connection is closed on every path after it has been opened.
    ''' </summary>
    Private Function Set_RellenarExistenciasLocales(ByVal laidenti As String) As Boolean
        ' Without a connection the method returns before the reset below, so the fields still
        ' describe the previous product.
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return False
        ' A fresh DataTable is assigned to the shared MyData so rows from an earlier query cannot
        ' mix with this one; every query in the class does the same.
        MyData = New DataTable()
        MyCommand.Connection = CoN
        Dim Lcompr As String = ""
        Dim Flagok As Boolean
        Dim ModePreCost As Boolean = False
        ' The product code passes through MySqlHelper.EscapeString before being embedded, so a
        ' quote inside the code cannot end the string literal. Lcompr is empty, so pcomprometido
        ' is followed directly by pproduce in the select list.
        MyCommand.CommandText = "select pmedida,pexiste,pdeposito1,pdeposito2,pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10,pcomprometido" & Lcompr & ",pproduce,pmoneydif FROM productos where pcode='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(laidenti) & "'"
        MyAdapter.SelectCommand = MyCommand
        ' Reset before the query so a product with no row reports zero everywhere rather than the
        ' previous product's stock.
        lexist = 0.0
        ldep1 = 0.0
        ldep2 = 0.0
        ldep3 = 0.0
        ldep4 = 0.0
        ldep5 = 0.0
        ldep6 = 0.0
        ldep7 = 0.0
        ldep8 = 0.0
        ldep9 = 0.0
        ldep10 = 0.0
        lcomprmtd = 0.0
        lapart = 0.0
        lprduc = 0.0
        lvmoney = 0
        Flagok = False
        Try
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                ' The unit of measure of the row picks, through DevFormatoUnidadINT, the
                ' My_Formati setting used for every quantity of this product, so all its fields
                ' share one format.
                Dim lcm As String = MyData.Rows(0).Item("pmedida").ToString
                ' Only row 0 is read; if several rows shared a pcode, the first one returned would
                ' be used.
                lexist = My_Formati(CDbl(MyData.Rows(0).Item("pexiste").ToString), DevFormatoUnidadINT(lcm))
                ldep1 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito1").ToString), DevFormatoUnidadINT(lcm))
                ldep2 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito2").ToString), DevFormatoUnidadINT(lcm))
                ldep3 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito3").ToString), DevFormatoUnidadINT(lcm))
                ldep4 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito4").ToString), DevFormatoUnidadINT(lcm))
                ldep5 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito5").ToString), DevFormatoUnidadINT(lcm))
                ldep6 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito6").ToString), DevFormatoUnidadINT(lcm))
                ldep7 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito7").ToString), DevFormatoUnidadINT(lcm))
                ldep8 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito8").ToString), DevFormatoUnidadINT(lcm))
                ldep9 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito9").ToString), DevFormatoUnidadINT(lcm))
                ldep10 = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito10").ToString), DevFormatoUnidadINT(lcm))
                lcomprmtd = My_Formati(CDbl(MyData.Rows(0).Item("pcomprometido").ToString), DevFormatoUnidadINT(lcm))
                Dim Fflag As Boolean = False
                ' lapart is reset again here; no column feeds it.
                lapart = 0.0
                lprduc = My_Formati(CDbl(MyData.Rows(0).Item("pproduce").ToString), DevFormatoUnidadINT(lcm))
                ' Val returns 0 for text that does not begin with a number, so a blank pmoneydif
                ' becomes 0 instead of throwing.
                lvmoney = Val(MyData.Rows(0).Item("pmoneydif").ToString)
                ' Flagok turns True only after every conversion above has succeeded.
                Flagok = True
            End If
            ' The connection is closed on both the found and the not-found path before returning.
            CN_Close(CoN)
            Return Flagok
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the stock of one product in one location without touching the class fields: nubica 0
    ''' or below reads pexiste, a positive value reads pdeposito plus that number, so nubica 4 reads
    ''' pdeposito4. Because the fields are untouched, callers can use it between a fill and a read
    ''' of those fields. A missing product, a failed connection and any error all return 0, which
    ''' looks the same as an empty location.
    ''' </summary>
    Friend Function GET_ExistenceInUbicaTry(ByVal laidenti As String, ByVal nubica As Short) As Double
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 0.0
        MyData = New DataTable()
        MyCommand.Connection = CoN
        Dim Lcompr As String = "pexiste"
        ' The column name is built from the number itself, so the same Lcompr text is used both in
        ' the select list and to read the cell back below.
        If nubica > 0 Then Lcompr = "pdeposito" & nubica
        MyCommand.CommandText = "select " & Lcompr & ",pmedida FROM productos where pcode='" & laidenti & "';"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim Retval As Double = 0.0
            If MyData.Rows.Count > 0 Then
                Dim lcm As String = MyData.Rows(0).Item("pmedida").ToString
                ' The value goes through the same unit-based My_Formati step as in the fill
                ' method, so both report stock in the same format.
                Retval = My_Formati(CDbl(MyData.Rows(0).Item(Lcompr).ToString), DevFormatoUnidadINT(lcm))
            End If
            CN_Close(CoN)
            Return Retval
        Catch ex As Exception
            CN_Close(CoN)
            Return 0.0
        End Try
    End Function

    ''' <summary>
    ''' Checks whether one product has at least lacantidad at the site mSitio ("EX" for the main
    ''' location, "D1" to "D10" for deposits). Returns 1 when there is enough, 2 when the quantity
    ''' exceeds the stock there, and 3 when the product row could not be loaded. An unknown site
    ''' code makes no comparison and returns 1; equal amounts count as enough, so 5 requested
    ''' against 5 in stock gives 1.
    ''' </summary>
    Friend Function Get_ExisteProducts(ByVal laIdenti As String, ByVal lacantidad As Double, ByVal mSitio As String) As Integer
        Dim retcan As Short = 1
        ' The fill sets the class fields that every branch below compares against.
        If Set_RellenarExistenciasLocales(laIdenti) = True Then
            ' Site codes are compared as exact strings; "EX" maps to lexist and "D1" to "D10" to
            ' the matching deposit field.
            If mSitio = "EX" Then
                If lacantidad > lexist Then retcan = 2
            ElseIf mSitio = "D1" Then
                If lacantidad > ldep1 Then retcan = 2
            ElseIf mSitio = "D2" Then
                If lacantidad > ldep2 Then retcan = 2
            ElseIf mSitio = "D3" Then
                If lacantidad > ldep3 Then retcan = 2
            ElseIf mSitio = "D4" Then
                If lacantidad > ldep4 Then retcan = 2
            ElseIf mSitio = "D5" Then
                If lacantidad > ldep5 Then retcan = 2
            ElseIf mSitio = "D6" Then
                If lacantidad > ldep6 Then retcan = 2
            ElseIf mSitio = "D7" Then
                If lacantidad > ldep7 Then retcan = 2
            ElseIf mSitio = "D8" Then
                If lacantidad > ldep8 Then retcan = 2
            ElseIf mSitio = "D9" Then
                If lacantidad > ldep9 Then retcan = 2
            ElseIf mSitio = "D10" Then
                If lacantidad > ldep10 Then retcan = 2
            End If
        Else
            ' 3 here means the row was not loaded (missing code, no connection or a conversion
            ' failure), not a shortage.
            retcan = 3
        End If
        Return retcan
    End Function

    ''' <summary>
    ''' Checks every stocked component of combo laIdenti at site mSitio, scaling each component's
    ''' factor by lacantidad. Returns 1 only when every component row passes; a shortage, a
    ''' component that cannot be loaded and a combo without components all give 3, so this check
    ''' never returns 2. Each component is filled in turn, so afterwards the class fields describe
    ''' the last component checked.
    ''' </summary>
    Friend Function Get_ExisteCombos(ByVal laIdenti As String, ByVal lacantidad As Double, ByVal mSitio As String) As Integer
        Dim lidee As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        ' A DataGridView built in memory and never placed on a form serves as a five-column table
        ' of components: factor (cporc1), component code, cost, sale value and type (pdepaid).
        ' Later loops read cells by these column indexes, so the order must not change;
        ' AllowUserToAddRows is off so RowCount equals the number of components with no blank new
        ' row.
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "s total")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        ' Components are ordered by component code, which fixes the order in which they are
        ' checked.
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1 ='" & laIdenti & "' order by ccode2 asc;"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then

                For i As Integer = 0 To MyData.Rows.Count - 1
                    ' cporc1 is the quantity of the component per unit of combo; text that cannot
                    ' convert to Double throws, and the catch returns 3.
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                ' The connection is closed before the loop below, which opens and closes its own
                ' connection through each Set_RellenarExistenciasLocales call.
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                ' A code with no rows in combosS is treated as failure, not as a combo that needs
                ' nothing.
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim grantotal As Double = 0.0
        For i As Integer = 0 To dswqdat.RowCount - 1
            ' Worked example: factor 2 and lacantidad 3 give grantotal 6, compared with that
            ' component's stock at the site.
            grantotal = CDbl(dswqdat.Item(0, i).Value) * lacantidad
            Dim RetCan As Integer = 1
            ' Type 4 rows pass with no lookup; Val turns the stored text into a number for this
            ' test.
            If Val(dswqdat.Item(4, i).Value) = 4 Then
                ' A service component has no stock to check.
            ElseIf Set_RellenarExistenciasLocales(dswqdat.Item(1, i).Value) = True Then
                If mSitio = "EX" Then
                    If grantotal > lexist Then RetCan = 2
                ElseIf mSitio = "D1" Then
                    If grantotal > ldep1 Then RetCan = 2
                ElseIf mSitio = "D2" Then
                    If grantotal > ldep2 Then RetCan = 2
                ElseIf mSitio = "D3" Then
                    If grantotal > ldep3 Then RetCan = 2
                ElseIf mSitio = "D4" Then
                    If grantotal > ldep4 Then RetCan = 2
                ElseIf mSitio = "D5" Then
                    If grantotal > ldep5 Then RetCan = 2
                ElseIf mSitio = "D6" Then
                    If grantotal > ldep6 Then RetCan = 2
                ElseIf mSitio = "D7" Then
                    If grantotal > ldep7 Then RetCan = 2
                ElseIf mSitio = "D8" Then
                    If grantotal > ldep8 Then RetCan = 2
                ElseIf mSitio = "D9" Then
                    If grantotal > ldep9 Then RetCan = 2
                ElseIf mSitio = "D10" Then
                    If grantotal > ldep10 Then RetCan = 2
                End If
            Else
                ' A component that cannot be loaded counts as failing, which makes the combo
                ' result 3.
                RetCan = 3
            End If
            ' lidee counts passing rows and starts at 0, the default for an Integer local.
            If RetCan = 1 Then lidee = lidee + 1
        Next
        ' Example: three components where the second is short give lidee 2 against RowCount 3, so
        ' the result is 3.
        If lidee = dswqdat.RowCount Then
            Return 1
        Else
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Total stock of one product across the main location and all ten deposits; returns 0 when the
    ''' product cannot be loaded.
    ''' </summary>
    Friend Function Get_ExistenceTotal(ByVal laIdenti As String) As Double
        Dim fsdg As Double = 0.0
        If Set_RellenarExistenciasLocales(laIdenti) = True Then
            ' Committed (lcomprmtd) and in-production (lprduc) quantities are left out, unlike the
            ' final existence the movement log records.
            fsdg = lexist + ldep1 + ldep2 + ldep3 + ldep4 + ldep5 + ldep6 + ldep7 + ldep8 + ldep9 + ldep10
        End If
        Return fsdg
    End Function

    ''' <summary>
    ''' Returns 1 when a servicios row with this scode exists and 0 otherwise; a failed connection
    ''' or query also gives 0. HistoricoMovimientosServicioDiarioLocaL uses it to decide whether to
    ''' log at all.
    ''' </summary>
    Friend Function Get_ExisteServicio(ByVal laIdenti As String) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 0
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select scode FROM servicios where scode='" & laIdenti & "'"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                CN_Close(CoN)
                Return 1
            Else
                CN_Close(CoN)
                Return 0
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Starts production of Lacantidad units of one product: subtracts them from location FromWhere
    ''' (0 or below is pexiste, N is pdepositoN) and adds them to pproduce in one UPDATE. Returns 3
    ''' when the product cannot be loaded or the update fails, 2 when the location lacks stock and
    ''' VenderSinExiste is False, and 1 on success. Des_ProducirINI moves the same amount back.
    ''' </summary>
    Friend Function Set_ProducirINI(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal FromWhere As Integer) As Integer
        ' This fill only confirms the product exists; the stock compared below is read separately
        ' for the exact location.
        If Set_RellenarExistenciasLocales(laIdenti) = False Then Return 3
        Dim Lcampo As String = "pexiste=pexiste"
        ' The column is written as "col=col" so the sign and amount appended in the UPDATE
        ' complete the assignment; FromWhere 2 gives pdeposito2=pdeposito2 minus the amount.
        If FromWhere > 0 Then Lcampo = "pdeposito" & FromWhere & "=" & "pdeposito" & FromWhere
        ' The comparison uses this fresh per-location reading rather than the fields the fill just
        ' set.
        Dim existenciaOnWhere As Double = GET_ExistenceInUbicaTry(laIdenti, FromWhere)
        ' With VenderSinExiste True no comparison is made and the location can go negative.
        If VenderSinExiste = False Then
            If Lacantidad > existenciaOnWhere Then Return 2
        End If
        ' The same My_Formati(…, 3) value is used for both columns, so the location and pproduce
        ' move by exactly the same amount in one statement.
        Dim prodval As String = "UPDATE productos SET " & Lcampo & "-" & PrepararMontosDBLparaDB(My_Formati(Lacantidad, 3)) & ",pproduce=pproduce+" & PrepararMontosDBLparaDB(My_Formati(Lacantidad, 3)) & " WHERE pcode='" & laIdenti & "'"
        ' CrearVarios's Boolean result alone decides between 1 and 3.
        If CrearVarios(prodval, 0) Then Return 1
        Return 3
    End Function

    ''' <summary>
    ''' Inverse of Set_ProducirINI: returns Lacantidad from pproduce to location FromWhere without
    ''' checking how much pproduce holds. Returns 1 on success and 3 when the UPDATE fails.
    ''' </summary>
    Friend Function Des_ProducirINI(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal FromWhere As Integer) As Integer
        Dim Lcampo As String = "pexiste=pexiste"
        If FromWhere > 0 Then Lcampo = "pdeposito" & FromWhere & "=" & "pdeposito" & FromWhere
        Dim prodval As String = "UPDATE productos SET " & Lcampo & "+" & PrepararMontosDBLparaDB(My_Formati(Lacantidad, 3)) & ",pproduce=pproduce-" & PrepararMontosDBLparaDB(My_Formati(Lacantidad, 3)) & " WHERE pcode='" & laIdenti & "'"
        If CrearVarios(prodval, 0) Then Return 1
        Return 3
    End Function


    ''' <summary>
    ''' Starts production for every stocked component of combo laIdenti, moving factor times
    ''' Lacantidad of each from location FromWhere into pproduce. All components are checked first,
    ''' and a shortage returns 2 before any write unless VenderSinExiste is set; then each component
    ''' is written separately. It returns 1 only when every row was counted, type 4 rows included; a
    ''' failing write leaves earlier components updated and returns 3.
    ''' </summary>
    Friend Function Set_ComBO_ProducirINI(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal FromWhere As Integer) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "s total")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            Dim Flagok As Boolean = False
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    ' Here the type cell receives Val of pdepaid, a number, while the other combo
                    ' loaders store the text; both forms are read back through Val.
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, Val(MyData.Rows(i).Item("pdepaid").ToString))
                Next
                Flagok = True
            End If
            CN_Close(CoN)
            ' An empty combo returns 3 after the connection has been closed.
            If Flagok = False Then Return 3
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try


        Dim FlagStok2 As Boolean = False
        For i As Integer = 0 To dswqdat.RowCount - 1
            ' Type 4 components take no stock and are skipped in the check.
            If Val(dswqdat.Item(4, i).Value) = 4 Then
            Else
                ' A component whose product row cannot be loaded is not checked here; its UPDATE
                ' in the second pass still runs.
                If Set_RellenarExistenciasLocales(dswqdat.Item(1, i).Value) Then
                    Dim Lcampo As String = "pexiste=pexiste"
                    If FromWhere > 0 Then Lcampo = "pdeposito" & FromWhere & "=" & "pdeposito" & FromWhere
                    Dim existenciaOnWhere As Double = GET_ExistenceInUbicaTry(dswqdat.Item(1, i).Value, FromWhere)
                    Dim ccanti As Double = dswqdat.Item(0, i).Value
                    If VenderSinExiste = False Then
                        ' Example: factor 0.5 and Lacantidad 4 need 2 units; with 1.5 in the
                        ' location the check fails and nothing is written.
                        If ccanti * Lacantidad > existenciaOnWhere Then
                            FlagStok2 = True
                            Exit For
                        End If
                    End If
                End If
            End If
        Next

        ' Returning here happens before any write, so a refusal leaves every component unchanged.
        If FlagStok2 Then Return 2

        ' Ecnt counts type 4 rows plus each component whose UPDATE succeeded, so it equals
        ' RowCount only when every write went through.
        Dim Ecnt As Integer = 0
        For i As Integer = 0 To dswqdat.RowCount - 1
            If Val(dswqdat.Item(4, i).Value) = "4" Then
                ' Type 4 rows count toward success with no write, so a combo made only of type 4
                ' rows returns 1 without changing anything.
                Ecnt = Ecnt + 1
            Else
                Dim Lcampo As String = "pexiste=pexiste"
                If FromWhere > 0 Then Lcampo = "pdeposito" & FromWhere & "=" & "pdeposito" & FromWhere
                Dim ccanti As Double = dswqdat.Item(0, i).Value
                ' The same product of factor and Lacantidad is subtracted from the location and
                ' added to pproduce in one statement per component.
                If CrearVarios("UPDATE productos SET " & Lcampo & "-" & PrepararMontosDBLparaDB(My_Formati(ccanti * Lacantidad, 3)) & ",pproduce=pproduce+" & PrepararMontosDBLparaDB(My_Formati(ccanti * Lacantidad, 3)) & " WHERE pcode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                    Ecnt = Ecnt + 1
                End If
            End If
        Next
        If Ecnt = dswqdat.RowCount Then
            ' The grid is disposed before returning on both outcomes of the write phase.
            dswqdat.Dispose()
            Return 1
        Else
            dswqdat.Dispose()
            Return 3
        End If

    End Function

    ''' <summary>
    ''' Reverses Set_ComBO_ProducirINI for every stocked component: adds factor times Lacantidad
    ''' back to location FromWhere and subtracts it from pproduce, with no check of pproduce.
    ''' Returns 1 when every non-type-4 component was updated, and 3 when one failed or the combo
    ''' has no components.
    ''' </summary>
    Friend Function Des_ComBO_ProducirINI(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal FromWhere As Integer, Optional SinExistencia As Boolean = False) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "s total")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim Ecnt As Integer = 0
        For i As Integer = 0 To dswqdat.RowCount - 1
            ' Same type 4 rule as in Set_ComBO_ProducirINI: counted as done with no write.
            If Val(dswqdat.Item(4, i).Value) = "4" Then
                Ecnt = Ecnt + 1
            Else
                Dim Lcampo As String = "pexiste=pexiste"
                If FromWhere > 0 Then Lcampo = "pdeposito" & FromWhere & "=" & "pdeposito" & FromWhere
                ' Replace swaps a comma decimal separator for a dot, so the amount stays a valid
                ' SQL number when the formatted text uses a comma.
                If CrearVarios("UPDATE productos SET " & Lcampo & "+" & Replace(My_Formati(CDbl(dswqdat.Item(0, i).Value) * Lacantidad, 3), ",", ".") & ",pproduce=pproduce-" & Replace(My_Formati(CDbl(dswqdat.Item(0, i).Value) * Lacantidad, 3), ",", ".") & " WHERE pcode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                    Ecnt = Ecnt + 1
                End If
            End If
        Next
        If Ecnt = dswqdat.RowCount Then
            dswqdat.Dispose()
            Return 1
        Else
            dswqdat.Dispose()
            Return 3
        End If

    End Function

    ''' <summary>
    ''' Finishes production of one product: removes Lacantidad from pproduce, adds it to pproducido,
    ''' and adds lacostouni times Lacantidad to ptotalproducido, then logs a movement with flag 1
    ''' described by ldetproduce. Returns 0 when the product cannot be loaded, 3 when the update
    ''' fails, and 1 on success; for example 10 units at 4.5 add 45 to ptotalproducido.
    ''' </summary>
    Friend Function Set_ProducirFIN(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal lacostouni As Double, ByVal ldetproduce As String) As Integer
        If Set_RellenarExistenciasLocales(laIdenti) = True Then
            If CrearVarios("UPDATE productos SET pproduce=pproduce-" & PrepararMontosDBLparaDB(Lacantidad) & ",pproducido=pproducido+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalproducido=ptotalproducido+" & Replace(My_Formati(lacostouni * Lacantidad, decTot), ",", ".") & " WHERE pcode='" & laIdenti & "'", 0) Then
                ' The log runs after the update, so the existence it records already reflects the
                ' lower pproduce; the log's own result does not change the return value.
                HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, "Uso en producción " & ldetproduce, "", My_Formati(Lacantidad, 3), My_Formati(lacostouni * Lacantidad, decTot), 1, 0)
                Return 1
            Else
                Return 3
            End If
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Finishes production for every stocked component of combo laIdenti, taking factor times
    ''' Lacantidad as each component's used quantity and charging it at that component's cost from
    ''' combosS (ccosto). Each successful update is logged at once, and the result is 1 only when
    ''' every row was counted, type 4 rows included.
    ''' </summary>
    Friend Function Set_ComBO_ProducirFIN(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal ldetproduce As String) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "s total")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim Ecnt As Integer = 0
        For i As Integer = 0 To dswqdat.RowCount - 1
            ' Type 4 rows are counted as done with no update and no log.
            If Val(dswqdat.Item(4, i).Value) = "4" Then
                Ecnt = Ecnt + 1
            Else
                ' Example: factor 0.25 and Lacantidad 8 give 2 units; with ccosto 3 the component
                ' adds 6 to ptotalproducido and logs 6 as the amount.
                Dim cncant As Double = My_Formati(CDbl(dswqdat.Item(0, i).Value) * Lacantidad, 3)
                ' cncant is a Double, so Replace first converts it to text in the current culture
                ' and then swaps a comma for a dot.
                If CrearVarios("UPDATE productos SET pproduce=pproduce-" & Replace(cncant, ",", ".") & ",pproducido=pproducido+" & Replace(cncant, ",", ".") & ",ptotalproducido=ptotalproducido+" & Replace(My_Formati(CDbl(dswqdat.Item(2, i).Value) * cncant, decTot), ",", ".") & " WHERE pcode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                    HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, dswqdat.Item(1, i).Value, "Uso en producción " & ldetproduce, "", cncant, My_Formati(CDbl(dswqdat.Item(2, i).Value) * cncant, decTot), 1, 0)
                    Ecnt = Ecnt + 1
                End If
            End If
        Next
        If Ecnt = dswqdat.RowCount Then
            dswqdat.Dispose()
            Return 1
        Else
            dswqdat.Dispose()
            Return 3
        End If

    End Function

    ''' <summary>
    ''' Commits Lacantidad of one product by moving it from location FromWhere into pcomprometido in
    ''' one UPDATE. Returns 2 when the location is short and neither Nsines nor VenderSinExiste
    ''' allows overselling, 3 when the UPDATE fails, and 1 otherwise. A product that cannot be read
    ''' reports stock 0, so with overselling disallowed any positive quantity returns 2. Set_Vender
    ''' later moves the committed quantity out to sales.
    ''' </summary>
    Friend Function Set_ComprometerProductos(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal FromWhere As Integer, ByVal Nsines As Boolean) As Integer
        Dim existenciaOnWhere As Double = GET_ExistenceInUbicaTry(laIdenti, FromWhere)
        If Lacantidad > existenciaOnWhere Then
            ' The stock is read a second time only after a shortfall, and the request is refused
            ' only if the second reading is short as well.
            existenciaOnWhere = GET_ExistenceInUbicaTry(laIdenti, FromWhere)
            If Lacantidad > existenciaOnWhere Then
                Dim pv As Boolean = True
                ' Either flag lets the commit go ahead even though the location then goes
                ' negative.
                If Nsines Or VenderSinExiste Then pv = False
                If pv Then Return 2
            End If
        End If
        Dim Lnombremov As String = "pexiste=pexiste"
        If FromWhere > 0 Then Lnombremov = "pdeposito" & FromWhere & "=" & "pdeposito" & FromWhere
        If CrearVarios("UPDATE productos SET " & Lnombremov & "-" & PrepararMontosDBLparaDB(My_Formati(Lacantidad, 3)) & ",pcomprometido=pcomprometido+" & PrepararMontosDBLparaDB(My_Formati(Lacantidad, 3)) & " WHERE pcode='" & laIdenti & "';", 0) Then
            Return 1
        Else
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Releases a commitment: adds lacantidad back to location FromWhere and subtracts it from
    ''' pcomprometido, with no check of how much is committed. Returns 1 on success and 3 on
    ''' failure.
    ''' </summary>
    Friend Function Des_ComprometerProductos(ByVal laIdenti As String, ByVal lacantidad As Double, ByVal FromWhere As Integer) As Integer
        Dim existenciaOnWhere As Double = GET_ExistenceInUbicaTry(laIdenti, FromWhere)
        Dim Lcampo As String = "pexiste=pexiste"
        If FromWhere > 0 Then Lcampo = "pdeposito" & FromWhere & "=" & "pdeposito" & FromWhere
        If CrearVarios("UPDATE productos SET " & Lcampo & "+" & PrepararMontosDBLparaDB(My_Formati(lacantidad, 3)) & ",pcomprometido=pcomprometido-" & PrepararMontosDBLparaDB(My_Formati(lacantidad, 3)) & " WHERE pcode='" & laIdenti & "';", 0) Then
            Return 1
        Else
            Return 3
        End If
    End Function
    ''' <summary>
    ''' Commits combo laIdenti: checks each component of type 0, 2 or 3 against location FromWhere,
    ''' commits each through Set_ComprometerProductos, then adds lacantidad to the combo's own
    ''' pcomprometido. Components of other types, such as 4, are neither checked nor committed.
    ''' Returns 2 before any write when a checked component is short and overselling is not allowed,
    ''' 3 when a component commit fails or the combo is empty, and 1 otherwise.
    ''' </summary>
    Friend Function Set_Combos_Comprometer(ByVal laIdenti As String, ByVal lacantidad As Double, ByVal FromWhere As Integer, ByVal Nsines As Boolean) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "s total")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc;"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            Dim flagposi As Boolean = False
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                flagposi = True
            End If
            CN_Close(CoN)
            If flagposi = False Then Return 3
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim FlagStok2 As Boolean = False
        Dim validos As Integer = 0
        For i As Integer = 0 To dswqdat.RowCount - 1
            Dim IsValidate As Boolean = False
            ' Val of a blank or non-numeric type is 0, so such rows are handled as type 0 and
            ' checked.
            If Val(dswqdat.Item(4, i).Value) = 0.0 Or Val(dswqdat.Item(4, i).Value) = 2 Or Val(dswqdat.Item(4, i).Value) = 3 Then
                IsValidate = True
            End If
            If IsValidate Then
                Dim existenciaOnWhere As Double = GET_ExistenceInUbicaTry(dswqdat.Item(1, i).Value, FromWhere)
                Dim ccanti As Double = dswqdat.Item(0, i).Value
                Dim grantotal As Double = ccanti * lacantidad
                If grantotal > existenciaOnWhere Then
                    ' As in Set_ComprometerProductos, a shortfall counts only when a second
                    ' reading confirms it.
                    existenciaOnWhere = GET_ExistenceInUbicaTry(dswqdat.Item(1, i).Value, FromWhere)
                    grantotal = ccanti * lacantidad
                    If grantotal > existenciaOnWhere Then
                        Dim pv As Boolean = True
                        If Nsines Or VenderSinExiste Then pv = False
                        If pv Then
                            FlagStok2 = True
                            Exit For
                        End If
                    End If
                End If
                ' validos counts rows that passed or were allowed to oversell; the loop only exits
                ' early in the refusal case, which returns 2 below, so past that point validos is
                ' the number of type 0, 2 and 3 rows.
                validos = validos + 1
            End If
        Next

        ' Returning here happens before any commit, so a refusal leaves every component unchanged.
        If FlagStok2 Then Return 2

        Dim Ecnt As Integer = 0
        For i As Integer = 0 To dswqdat.RowCount - 1
            Dim IsValidate As Boolean = False
            If Val(dswqdat.Item(4, i).Value) = 0.0 Or Val(dswqdat.Item(4, i).Value) = 2 Or Val(dswqdat.Item(4, i).Value) = 3 Then
                IsValidate = True
            End If
            If IsValidate Then
                Dim ccanti As Double = dswqdat.Item(0, i).Value
                Dim grantotal As Double = ccanti * lacantidad
                ' Set_ComprometerProductos runs its own stock check, so if stock changed since the
                ' first loop it can return 2 here and that component is not counted.
                If Set_ComprometerProductos(dswqdat.Item(1, i).Value, grantotal, FromWhere, Nsines) = 1 Then
                    Ecnt = Ecnt + 1
                End If
            End If
        Next
        ' On a mismatch the components already committed stay committed and the combo row is left
        ' unchanged.
        If Ecnt = validos Then
            ' The combo row only gains pcomprometido; its location stock is not reduced. The
            ' result of this update is not checked before returning 1.
            CrearVarios("UPDATE productos SET pcomprometido=pcomprometido+" & PrepararMontosDBLparaDB(My_Formati(lacantidad, 3)) & " WHERE pcode='" & laIdenti & "';", 0)
            Return 1
        Else
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Releases a combo commitment: each type 0, 2 or 3 component gets factor times lacantidad back
    ''' in location FromWhere and out of pcomprometido through Des_ComprometerProductos, then the
    ''' combo's own pcomprometido drops by lacantidad when all succeeded. Returns 1 on full success
    ''' and 3 for an empty combo or any failed component.
    ''' </summary>
    Friend Function Des_Combos_Comprometer(ByVal laIdenti As String, ByVal lacantidad As Double, ByVal FromWhere As Integer) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "s total")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc;"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            Dim flagposi As Boolean = False
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                flagposi = True
            End If
            CN_Close(CoN)
            If flagposi = False Then Return 3
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try
        ' The first pass only counts the rows the second pass must release, so the two counts can
        ' be compared afterwards.
        Dim validos As Integer = 0
        For i As Integer = 0 To dswqdat.RowCount - 1
            Dim IsValidate As Boolean = False
            If Val(dswqdat.Item(4, i).Value) = 0.0 Or Val(dswqdat.Item(4, i).Value) = 2 Or Val(dswqdat.Item(4, i).Value) = 3 Then
                IsValidate = True
            End If
            If IsValidate Then
                validos = validos + 1
            End If
        Next
        Dim Ecnt As Integer = 0
        For i As Integer = 0 To dswqdat.RowCount - 1

            Dim IsValidate As Boolean = False
            If Val(dswqdat.Item(4, i).Value) = 0.0 Or Val(dswqdat.Item(4, i).Value) = 2 Or Val(dswqdat.Item(4, i).Value) = 3 Then
                IsValidate = True
            End If

            If IsValidate Then
                Dim ccanti As Double = dswqdat.Item(0, i).Value
                Dim grantotal As Double = ccanti * lacantidad
                If Des_ComprometerProductos(dswqdat.Item(1, i).Value, grantotal, FromWhere) = 1 Then
                    Ecnt = Ecnt + 1
                End If
            End If
        Next
        If Ecnt = validos Then
            ' Mirror of the last step of Set_Combos_Comprometer; its result is not checked and the
            ' method returns 1.
            CrearVarios("UPDATE productos SET pcomprometido=pcomprometido-" & PrepararMontosDBLparaDB(My_Formati(lacantidad, 3)) & " WHERE pcode='" & laIdenti & "';", 0)
            Return 1
        Else
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Records a sale of a committed product: lowers pcomprometido, raises psalidasx, phoy and
    ''' their money totals, sets pfechav to the cash date, and logs a "Venta en Documento" movement
    ''' with flag 1. Location columns are not touched, so the quantity must have been committed
    ''' first with Set_ComprometerProductos. Returns 1 on success and 3 when the UPDATE fails.
    ''' </summary>
    Friend Function Set_Vender(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal VendidoEnBs As Double, ByVal ndoc1 As String, ByVal Quantyempaque As Double, ByVal Npedido As Integer) As Integer
        ' A package size of exactly 0 becomes 1; sizes above 1 multiply the quantity, so
        ' Lacantidad 2 with Quantyempaque 12 becomes 24, while sizes between 0 and 1 or below 0
        ' leave it as given.
        If Quantyempaque = 0.0 Then Quantyempaque = 1.0
        If Quantyempaque > 1.0 Then Lacantidad = Lacantidad * Quantyempaque
        ' The code "SERVICIO" returns success with no database change and no log.
        If laIdenti = "SERVICIO" Then Return 1
        ' ptotalhoy is formatted by My_Formati with 2 while ptotalsalidas uses decTot, so the two
        ' money totals can differ in rounding. The WHERE clause upper-cases the code.
        If CrearVarios("UPDATE productos SET pcomprometido=pcomprometido-" & PrepararMontosDBLparaDB(Lacantidad) & ",psalidasx=psalidasx+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalsalidas=ptotalsalidas+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & ",pfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',phoy=phoy+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalhoy=ptotalhoy+" & Replace(My_Formati(VendidoEnBs, 2), ",", ".") & " WHERE pcode='" & laIdenti.ToUpper & "'", 0) Then
            ' The logged quantity is the package-adjusted amount.
            HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, "Venta en Documento", ndoc1, My_Formati(Lacantidad, 3), My_Formati(VendidoEnBs, decTot), 1, Npedido)
            Return 1
        End If
        Return 3
    End Function


    ''' <summary>
    ''' Reverses a sale: puts the package-adjusted quantity back in location FromWhere (not into
    ''' pcomprometido), lowers psalidasx and ptotalsalidas, and raises the pehoy and petotalhoy
    ''' counters; the movement is logged with flag 0 and description tipo1. Returns 1 on success, 3
    ''' on failure, and 1 with no change for "SERVICIO".
    ''' </summary>
    Friend Function Des_Vender(ByVal LaIdenti As String, ByVal Lacantidad As Double, ByVal VendidoEnBs As Double, ByVal FromWhere As Integer, ByVal tipo1 As String, ByVal ndoc1 As String, ByVal Quantyempaque As Double, ByVal Npedido As Integer) As Integer
        If Quantyempaque = 0.0 Then Quantyempaque = 1.0
        If Quantyempaque > 1.0 Then Lacantidad = Lacantidad * Quantyempaque
        If LaIdenti = "SERVICIO" Then Return 1
        Dim Lcampo As String = "pexiste=pexiste"
        If FromWhere > 0 Then Lcampo = "pdeposito" & FromWhere & "=" & "pdeposito" & FromWhere
        ' psalidasx uses Replace on the Double directly, which converts it through the current
        ' culture before swapping a comma for a dot.
        If CrearVarios("UPDATE productos SET " & Lcampo & "+" & PrepararMontosDBLparaDB(Lacantidad) & ",psalidasx=psalidasx-" & Replace(Lacantidad, ",", ".") & ",ptotalsalidas=ptotalsalidas-" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & ",pfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',pehoy=pehoy +" & PrepararMontosDBLparaDB(Lacantidad) & ",petotalhoy=petotalhoy+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & " WHERE pcode='" & LaIdenti.ToUpper & "'", 0) Then
            HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, LaIdenti, tipo1, ndoc1, My_Formati(Lacantidad, 3), My_Formati(VendidoEnBs, decTot), 0, Npedido)
            Return 1
        End If
        Return 3
    End Function
    ''' <summary>
    ''' Same as Set_Vender except that the quantity leaves papartado instead of pcomprometido and
    ''' the log reads "Venta por apartados".
    ''' </summary>
    Friend Function Set_VenderDEaPART(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal VendidoEnBs As Double, ByVal ndoc1 As String, ByVal Quantyempaque As Double, ByVal Npedido As Integer) As Integer
        If Quantyempaque = 0.0 Then Quantyempaque = 1.0
        If Quantyempaque > 1.0 Then Lacantidad = Lacantidad * Quantyempaque
        If laIdenti = "SERVICIO" Then Return 1
        ' Unlike Set_Vender, the WHERE clause uses the code as given, without ToUpper.
        If CrearVarios("UPDATE productos SET papartado=papartado-" & PrepararMontosDBLparaDB(Lacantidad) & ",psalidasx=psalidasx+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalsalidas=ptotalsalidas+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & ",pfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',phoy=phoy+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalhoy=ptotalhoy+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & " WHERE pcode='" & laIdenti & "'", 0) Then
            HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, "Venta por apartados", ndoc1, My_Formati(Lacantidad, 3), My_Formati(VendidoEnBs, decTot), 1, Npedido)
            Return 1
        End If
        Return 3
    End Function

    ''' <summary>
    ''' Sells combo laIdenti: for each component, type 4 rows add factor times Lacantidad to the
    ''' service's ssalidasx and shoy, other rows move it out of pcomprometido into psalidasx and
    ''' phoy, each logged with a zero amount. Only when every component succeeded is the combo row
    ''' itself updated like Set_Vender, carrying the money VendidoEnBs, and the method returns 1
    ''' only if that last update succeeds too.
    ''' </summary>
    Friend Function Set_Combo_Vender(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal VendidoEnBs As Double, ByVal ndoc1 As String, ByVal Quantyempaque As Double, ByVal Npedido As Integer) As Integer
        ' The connection is opened before the package scaling; the component query below runs on
        ' it.
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        If Quantyempaque = 0.0 Then Quantyempaque = 1.0
        If Quantyempaque > 1.0 Then Lacantidad = Lacantidad * Quantyempaque
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "s total")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        ' The combo code is upper-cased here, and the component codes are upper-cased in the
        ' updates below.
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti.ToUpper & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim Ecnt As Integer = 0
        Dim grantotal As Double = 0.0
        For i As Integer = 0 To dswqdat.RowCount - 1
            ' Package scaling happened before this loop, so factor 2 with 3 packages of 4 gives
            ' grantotal 24.
            grantotal = CDbl(dswqdat.Item(0, i).Value) * Lacantidad
            ' Type 4 rows update the servicios table by scode; every other type updates productos.
            If Val(dswqdat.Item(4, i).Value) = "4" Then
                If CrearVarios("UPDATE servicios SET ssalidasx=ssalidasx+" & PrepararMontosDBLparaDB(grantotal) & ",sfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',shoy=shoy+" & PrepararMontosDBLparaDB(grantotal) & " WHERE scode='" & CStr(dswqdat.Item(1, i).Value).ToUpper & "'", 0) Then
                    ' Component movements carry amount 0, so the sale's money is logged once, on
                    ' the combo row.
                    HistoricoMovimientosServicioDiarioLocaL(main.LblFecaja.Text, dswqdat.Item(1, i).Value, "Venta en Producto (Compuesto) " & laIdenti, ndoc1, My_Formati(grantotal, 3), My_Formati(0.0, decTot), 1, Npedido)
                    Ecnt = Ecnt + 1
                End If
            Else
                ' Product components lose pcomprometido, which Set_Combos_Comprometer raised for
                ' types 0, 2 and 3; ptotalsalidas is not changed for components.
                If CrearVarios("UPDATE productos SET pcomprometido=pcomprometido-" & PrepararMontosDBLparaDB(grantotal) & ",psalidasx=psalidasx+" & PrepararMontosDBLparaDB(grantotal) & ",pfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',phoy=phoy+" & PrepararMontosDBLparaDB(grantotal) & " WHERE pcode='" & CStr(dswqdat.Item(1, i).Value).ToUpper & "'", 0) Then
                    HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, dswqdat.Item(1, i).Value, "Venta en Producto (Compuesto) " & laIdenti, ndoc1, My_Formati(grantotal, 3), My_Formati(0.0, decTot), 1, Npedido)
                    Ecnt = Ecnt + 1
                End If
            End If
        Next
        ' Ecnt equals RowCount only when every component, service or product, was updated.
        If Ecnt = dswqdat.RowCount Then
            dswqdat.Dispose()
            ' No grid cell is read after this point, so the grid is disposed before the combo
            ' update.
            If CrearVarios("UPDATE productos SET pcomprometido=pcomprometido-" & PrepararMontosDBLparaDB(Lacantidad) & ",psalidasx=psalidasx+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalsalidas=ptotalsalidas+" & PrepararMontosDBLparaDB(VendidoEnBs) & ",pfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',phoy=phoy+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalhoy=ptotalhoy+" & PrepararMontosDBLparaDB(VendidoEnBs) & " WHERE pcode='" & laIdenti & "'", 0) Then
                HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, "Venta en Documento", ndoc1, My_Formati(Lacantidad, 3), My_Formati(VendidoEnBs, decTot), 1, Npedido)
                Return 1
            End If
            Return 3
        Else
            dswqdat.Dispose()
            Return 3
        End If

    End Function
    ''' <summary>
    ''' Reverses a combo sale: type 4 components lower ssalidasx and raise sehoy, other components
    ''' get factor times Lacantidad back in pexiste and out of psalidasx, each logged with flag 0
    ''' and a description built from tipo1. When all rows succeed, the combo row lowers psalidasx
    ''' and ptotalsalidas and raises pehoy and petotalhoy, and the method returns 1 without checking
    ''' that final update.
    ''' </summary>
    Friend Function Des_Combo_Vender(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal VendidoEnBs As Double, ByVal tipo1 As String, ByVal ndoc1 As String, ByVal Quantyempaque As Double, ByVal Npedido As Integer) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        If Quantyempaque = 0.0 Then Quantyempaque = 1.0
        If Quantyempaque > 1.0 Then Lacantidad = Lacantidad * Quantyempaque
        Dim dswqdat As New DataGridView
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "s total")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim Ecnt As Integer = 0
        Dim grantotal As Double = 0.0
        For i As Integer = 0 To dswqdat.RowCount - 1
            grantotal = CDbl(dswqdat.Item(0, i).Value) * Lacantidad
            ' Type 4 rows are reversed in servicios, all others in productos.
            If Val(dswqdat.Item(4, i).Value) = "4" Then
                If CrearVarios("UPDATE servicios SET ssalidasx=ssalidasx-" & PrepararMontosDBLparaDB(grantotal) & ",sfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',sehoy=sehoy+" & PrepararMontosDBLparaDB(grantotal) & " WHERE scode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                    HistoricoMovimientosServicioDiarioLocaL(main.LblFecaja.Text, dswqdat.Item(1, i).Value, tipo1 & " Producto (Compuesto) " & laIdenti, ndoc1, My_Formati(grantotal, 3), My_Formati(0.0, decTot), 0, Npedido)
                    Ecnt = Ecnt + 1
                End If
            Else
                ' Product components always return to pexiste, since this method takes no location
                ' argument.
                If CrearVarios("UPDATE productos SET pexiste=pexiste+" & PrepararMontosDBLparaDB(grantotal) & ",psalidasx=psalidasx-" & PrepararMontosDBLparaDB(grantotal) & ",pfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',pehoy=pehoy+" & PrepararMontosDBLparaDB(grantotal) & " WHERE pcode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                    HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, dswqdat.Item(1, i).Value, tipo1 & " Producto (Compuesto) " & laIdenti, ndoc1, My_Formati(grantotal, 3), My_Formati(0.0, decTot), 0, Npedido)
                    Ecnt = Ecnt + 1
                End If
            End If
        Next
        If Ecnt = dswqdat.RowCount Then
            dswqdat.Dispose()
            ' The combo row's own stock columns are not raised, matching Set_Combo_Vender, which
            ' only lowered its pcomprometido.
            Call CrearVarios("UPDATE productos SET psalidasx=psalidasx-" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalsalidas=ptotalsalidas-" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & ",pfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',pehoy=pehoy+" & PrepararMontosDBLparaDB(Lacantidad) & ",petotalhoy=petotalhoy+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & " WHERE pcode='" & laIdenti & "'", 0)
            HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, tipo1, ndoc1, My_Formati(Lacantidad, 3), My_Formati(VendidoEnBs, decTot), 0, Npedido)
            Return 1
        Else
            dswqdat.Dispose()
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Sells a combo held on apartado: type 4 components update servicios as in Set_Combo_Vender,
    ''' other components move factor times Lacantidad out of papartado into psalidasx and phoy. When
    ''' all rows succeed, the combo row is updated the same way with the money VendidoEnBs, and the
    ''' method returns 1 without checking that final update.
    ''' </summary>
    Friend Function Set_Combo_VenderDEaPART(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal VendidoEnBs As Double, ByVal ndoc1 As String, ByVal Quantyempaque As Double, ByVal Npedido As Integer) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        If Quantyempaque = 0.0 Then Quantyempaque = 1.0
        If Quantyempaque > 1.0 Then Lacantidad = Lacantidad * Quantyempaque
        Dim dswqdat As New DataGridView
        dswqdat.Columns.Clear()
        dswqdat.AllowUserToAddRows = False
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "s total")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim Ecnt As Integer = 0
        Dim grantotal As Double = 0.0
        Dim grantotal2 As Double = 0.0
        For i As Integer = 0 To dswqdat.RowCount - 1
            grantotal = CDbl(dswqdat.Item(0, i).Value) * Lacantidad
            ' Type 4 rows update servicios; every other type draws from papartado in productos.
            If Val(dswqdat.Item(4, i).Value) = "4" Then
                If CrearVarios("UPDATE servicios SET ssalidasx=ssalidasx+" & PrepararMontosDBLparaDB(grantotal) & ",sfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',shoy=shoy+" & PrepararMontosDBLparaDB(grantotal) & " WHERE scode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                    HistoricoMovimientosServicioDiarioLocaL(main.LblFecaja.Text, dswqdat.Item(1, i).Value, "Venta en Factura (Compuesto)", ndoc1, My_Formati(grantotal, 3), My_Formati(0.0, decTot), 1, Npedido)
                    Ecnt = Ecnt + 1
                End If
            Else
                ' Components leave papartado, so they must already have been placed there.
                If CrearVarios("UPDATE productos SET papartado=papartado-" & PrepararMontosDBLparaDB(grantotal) & ",psalidasx=psalidasx+" & PrepararMontosDBLparaDB(grantotal) & ",pfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',phoy=phoy+" & PrepararMontosDBLparaDB(grantotal) & " WHERE pcode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                    ' The amount is the literal 0.0 rather than a My_Formati result; either way
                    ' the component logs a zero amount.
                    HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, dswqdat.Item(1, i).Value, "Venta en Factura", ndoc1, My_Formati(grantotal, 3), 0.0, 1, Npedido)
                    Ecnt = Ecnt + 1
                End If
            End If
        Next
        ' The combo row is updated only when every component succeeded.
        If Ecnt = dswqdat.RowCount Then
            dswqdat.Dispose()
            Call CrearVarios("UPDATE productos SET papartado=papartado-" & PrepararMontosDBLparaDB(Lacantidad) & ",psalidasx=psalidasx+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalsalidas=ptotalsalidas+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & ",pfechav='" & FechaFormatedYMD(main.LblFecaja.Text) & "',phoy=phoy+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalhoy=ptotalhoy+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & " WHERE pcode='" & laIdenti & "'", 0)
            HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, "Venta en Factura", ndoc1, My_Formati(Lacantidad, 3), My_Formati(VendidoEnBs, decTot), 1, Npedido)
            Return 1
        Else
            dswqdat.Dispose()
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Records a service sale: raises ssalidasx, shoy and their money totals stotalsalidas and
    ''' stotalhoy, then logs with flag 1. No stock is involved. Returns 1 on success and 3 when the
    ''' UPDATE fails.
    ''' </summary>
    Friend Function Set_VenderIServicios(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal ndoc1 As String, ByVal VendidoEnBs As Double, ByVal Npedido As Integer) As Integer
        If CrearVarios("UPDATE servicios SET ssalidasx=ssalidasx +" & PrepararMontosDBLparaDB(Lacantidad) & ",stotalsalidas=stotalsalidas+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & ",shoy=shoy+" & PrepararMontosDBLparaDB(Lacantidad) & ",stotalhoy=stotalhoy+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & " WHERE scode='" & laIdenti & "'", 0) Then
            HistoricoMovimientosServicioDiarioLocaL(main.LblFecaja.Text, laIdenti, "Venta en Documento", ndoc1, My_Formati(Lacantidad, 3), My_Formati(VendidoEnBs, decTot), 1, Npedido)
            Return 1
        End If
        Return 3
    End Function

    ''' <summary>
    ''' Reverses a service sale: lowers ssalidasx and stotalsalidas and raises the sehoy and
    ''' setotalhoy counters, logging with flag 0 and description tipo1. Returns 1 or 3 as the UPDATE
    ''' succeeds or fails.
    ''' </summary>
    Friend Function Des_VenderIServicios(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal VendidoEnBs As Double, ByVal CostoEnBs As Double, ByVal tipo1 As String, ByVal ndoc1 As String, ByVal Npedido As Integer) As Integer
        If CrearVarios("UPDATE servicios SET ssalidasx=ssalidasx-" & PrepararMontosDBLparaDB(Lacantidad) & ",stotalsalidas=stotalsalidas-" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & ",sehoy=sehoy+" & PrepararMontosDBLparaDB(Lacantidad) & ",setotalhoy=setotalhoy+" & PrepararMontosDBLparaDB(My_Formati(VendidoEnBs, decTot)) & " WHERE scode='" & laIdenti & "'", 0) Then
            HistoricoMovimientosServicioDiarioLocaL(main.LblFecaja.Text, laIdenti, tipo1, ndoc1, My_Formati(Lacantidad, 3), My_Formati(VendidoEnBs, decTot), 0, Npedido)
            Return 1
        End If
        Return 3
    End Function

    ''' <summary>
    ''' Takes Lacantidad of one product out of site mSitio as own use or adjustment, raising
    ''' pajustadox and ptotalajustado, and logs the movement with flag 1 under document dnumero.
    ''' "EX" and any code other than "D1" to "D10" use pexiste. No stock check is made; returns 1 on
    ''' success and 3 on failure.
    ''' </summary>
    Friend Function Set_AutoconsumoProducts(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal lAtotal As Double, ByVal mSitio As String, Optional dnumero As String = "0") As Integer
        Dim ExelVar As String = "pexiste=pexiste"
        ' The tail starts with the minus sign so it completes whichever "col=col" prefix is chosen
        ' below; "D3" gives pdeposito3=pdeposito3 minus the quantity, followed by the ajustado
        ' columns.
        Dim vlegarl As String = "-" & PrepararMontosDBLparaDB(Lacantidad) & ",pajustadox=pajustadox+" & PrepararMontosDBLparaDB(Lacantidad) & ",ptotalajustado=ptotalajustado+" & Replace(My_Formati(lAtotal, 2), ",", ".")
        If mSitio = "D1" Then
            ExelVar = "pdeposito1=pdeposito1"
        ElseIf mSitio = "D2" Then
            ExelVar = "pdeposito2=pdeposito2"
        ElseIf mSitio = "D3" Then
            ExelVar = "pdeposito3=pdeposito3"
        ElseIf mSitio = "D4" Then
            ExelVar = "pdeposito4=pdeposito4"
        ElseIf mSitio = "D5" Then
            ExelVar = "pdeposito5=pdeposito5"
        ElseIf mSitio = "D6" Then
            ExelVar = "pdeposito6=pdeposito6"
        ElseIf mSitio = "D7" Then
            ExelVar = "pdeposito7=pdeposito7"
        ElseIf mSitio = "D8" Then
            ExelVar = "pdeposito8=pdeposito8"
        ElseIf mSitio = "D9" Then
            ExelVar = "pdeposito9=pdeposito9"
        ElseIf mSitio = "D10" Then
            ExelVar = "pdeposito10=pdeposito10"
        End If
        ExelVar = ExelVar & vlegarl
        ' The code is matched exactly, without ToUpper.
        If CrearVarios("UPDATE productos SET " & ExelVar & " WHERE pcode='" & laIdenti & "'", 0) Then
            HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, "Autoconsumo o Ajuste", dnumero, My_Formati(Lacantidad, 3), My_Formati(lAtotal, decTot), 1, 0)
            Return 1
        End If
        Return 3
    End Function
    ''' <summary>
    ''' Adjustment out for every row of combo laIdenti at site mSitio; the type column is not
    ''' consulted, so every row is updated in productos. Each component loses factor times
    ''' Lacantidad, and its ptotalajustado grows by that row's cventa1 times Lacantidad. Returns 1
    ''' only when every component was updated.
    ''' </summary>
    Friend Function Set_AutoconsumoCombos(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal lAtotal As Double, ByVal mSitio As String, Optional dnumero As String = "0") As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "venta")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim Ecnt As Integer = 0
        Dim grantotal As Double = 0.0
        Dim grantotal2 As Double = 0.0
        For i As Integer = 0 To dswqdat.RowCount - 1
            grantotal = CDbl(dswqdat.Item(0, i).Value) * Lacantidad
            ' Column 3 holds cventa1, so cventa1 5 and Lacantidad 3 give a money figure of 15 for
            ' that component.
            grantotal2 = CDbl(dswqdat.Item(3, i).Value) * Lacantidad
            Dim ExelVar As String = "pexiste=pexiste"
            ' The same "col=col" prefix and signed tail as the single-product version, built per
            ' component with its own amounts.
            Dim vlegarl As String = "-" & PrepararMontosDBLparaDB(grantotal) & ",pajustadox=pajustadox+" & PrepararMontosDBLparaDB(grantotal) & ",ptotalajustado=ptotalajustado+" & Replace(My_Formati(grantotal2, 2), ",", ".")
            If mSitio = "D1" Then
                ExelVar = "pdeposito1=pdeposito1"
            ElseIf mSitio = "D2" Then
                ExelVar = "pdeposito2=pdeposito2"
            ElseIf mSitio = "D3" Then
                ExelVar = "pdeposito3=pdeposito3"
            ElseIf mSitio = "D4" Then
                ExelVar = "pdeposito4=pdeposito4"
            ElseIf mSitio = "D5" Then
                ExelVar = "pdeposito5=pdeposito5"
            ElseIf mSitio = "D6" Then
                ExelVar = "pdeposito6=pdeposito6"
            ElseIf mSitio = "D7" Then
                ExelVar = "pdeposito7=pdeposito7"
            ElseIf mSitio = "D8" Then
                ExelVar = "pdeposito8=pdeposito8"
            ElseIf mSitio = "D9" Then
                ExelVar = "pdeposito9=pdeposito9"
            ElseIf mSitio = "D10" Then
                ExelVar = "pdeposito10=pdeposito10"
            End If
            ExelVar = ExelVar & vlegarl
            If CrearVarios("UPDATE productos SET " & ExelVar & " WHERE pcode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                ' The count is taken before logging, so a failed log does not change the result.
                Ecnt = Ecnt + 1
                HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, dswqdat.Item(1, i).Value, "Autoconsumo o Ajuste por Combos", dnumero, My_Formati(grantotal, 3), My_Formati(grantotal2, decTot), 1, 0)
            End If
        Next
        If Ecnt = dswqdat.RowCount Then
            dswqdat.Dispose()
            Return 1
        Else
            dswqdat.Dispose()
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Adds Lacantidad of one product to site mSitio as an adjustment entry, raising pentradasx and
    ''' ptotalentradas and recomputing pcostosalen in the same UPDATE. Logs with flag 0 under
    ''' dnumero. Returns 1 on success and 3 when the UPDATE fails.
    ''' </summary>
    Friend Function Set_IngresoExistenciasProducts(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal lAtotal As Double, ByVal mSitio As String, ByVal dnumero As String) As Integer
        Dim ExelVar As String = "pexiste=pexiste"
        ' MySQL evaluates single-table UPDATE assignments left to right, so pcostosalen sees the
        ' new ptotalentradas and pentradasx. Example: pcostoinventi 100, ptotalentradas 50 plus
        ' 30, pinventarioinicial 10, pentradasx 5 plus 3 give (100+80)/(10+8) = 10.00.
        Dim vlegarl As String = "+" & PrepararMontosDBLparaDB(My_Formati(Lacantidad, 3)) & ",pentradasx=pentradasx+" & PrepararMontosDBLparaDB(My_Formati(Lacantidad, 3)) & ",ptotalentradas=ptotalentradas+" & PrepararMontosDBLparaDB(My_Formati(lAtotal, decTot)) & ",pcostosalen=round((pcostoinventi+ptotalentradas) / (pinventarioinicial+pentradasx),2)"
        If mSitio = "D1" Then
            ExelVar = "pdeposito1=pdeposito1"
        ElseIf mSitio = "D2" Then
            ExelVar = "pdeposito2=pdeposito2"
        ElseIf mSitio = "D3" Then
            ExelVar = "pdeposito3=pdeposito3"
        ElseIf mSitio = "D4" Then
            ExelVar = "pdeposito4=pdeposito4"
        ElseIf mSitio = "D5" Then
            ExelVar = "pdeposito5=pdeposito5"
        ElseIf mSitio = "D6" Then
            ExelVar = "pdeposito6=pdeposito6"
        ElseIf mSitio = "D7" Then
            ExelVar = "pdeposito7=pdeposito7"
        ElseIf mSitio = "D8" Then
            ExelVar = "pdeposito8=pdeposito8"
        ElseIf mSitio = "D9" Then
            ExelVar = "pdeposito9=pdeposito9"
        ElseIf mSitio = "D10" Then
            ExelVar = "pdeposito10=pdeposito10"
        End If
        ExelVar = ExelVar & vlegarl
        ' The movement is logged only after a successful update.
        If CrearVarios("UPDATE productos SET " & ExelVar & " WHERE pcode='" & laIdenti & "'", 0) Then
            HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, "Ingreso por Ajuste", dnumero, My_Formati(Lacantidad, 3), My_Formati(lAtotal, decTot), 0, 0)
            Return 1
        End If
        Return 3
    End Function
    ''' <summary>
    ''' Adjustment entry for every row of combo laIdenti at site mSitio, type not consulted: each
    ''' component gains factor times Lacantidad, ptotalentradas grows by its cventa1 times
    ''' Lacantidad, and pcostosalen is recomputed as in Set_IngresoExistenciasProducts. Returns 1
    ''' only when every component was updated.
    ''' </summary>
    Friend Function Set_IngresoExistenciasCombos(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal lAtotal As Double, ByVal mSitio As String, ByVal dnumero As String) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "venta")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM CombosS where ccode1='" & laIdenti & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim Ecnt As Integer = 0
        Dim grantotal As Double = 0.0
        Dim grantotal2 As Double = 0.0
        For i As Integer = 0 To dswqdat.RowCount - 1
            grantotal = CDbl(dswqdat.Item(0, i).Value) * Lacantidad
            grantotal2 = CDbl(dswqdat.Item(3, i).Value) * Lacantidad
            Dim ExelVar As String = "pexiste=pexiste"
            ' The same left-to-right recomputation of pcostosalen, applied per component with that
            ' component's totals.
            Dim vlegarl As String = "+" & PrepararMontosDBLparaDB(My_Formati(grantotal, 3)) & ",pentradasx=pentradasx+" & PrepararMontosDBLparaDB(My_Formati(grantotal, 3)) & ",ptotalentradas=ptotalentradas+" & PrepararMontosDBLparaDB(My_Formati(grantotal2, decTot)) & ",pcostosalen= round((pcostoinventi+ptotalentradas) / (pinventarioinicial+pentradasx),2)"
            If mSitio = "D1" Then
                ExelVar = "pdeposito1=pdeposito1"
            ElseIf mSitio = "D2" Then
                ExelVar = "pdeposito2=pdeposito2"
            ElseIf mSitio = "D3" Then
                ExelVar = "pdeposito3=pdeposito3"
            ElseIf mSitio = "D4" Then
                ExelVar = "pdeposito4=pdeposito4"
            ElseIf mSitio = "D5" Then
                ExelVar = "pdeposito5=pdeposito5"
            ElseIf mSitio = "D6" Then
                ExelVar = "pdeposito6=pdeposito6"
            ElseIf mSitio = "D7" Then
                ExelVar = "pdeposito7=pdeposito7"
            ElseIf mSitio = "D8" Then
                ExelVar = "pdeposito8=pdeposito8"
            ElseIf mSitio = "D9" Then
                ExelVar = "pdeposito9=pdeposito9"
            ElseIf mSitio = "D10" Then
                ExelVar = "pdeposito10=pdeposito10"
            End If
            ExelVar = ExelVar & vlegarl
            If CrearVarios("UPDATE productos SET " & ExelVar & " WHERE pcode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                Ecnt = Ecnt + 1
                HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, dswqdat.Item(1, i).Value, "Ingreso por Ajuste por Combos", dnumero, My_Formati(grantotal, 3), My_Formati(grantotal2, decTot), 0, 0)
            End If
        Next
        If Ecnt = dswqdat.RowCount Then
            dswqdat.Dispose()
            Return 1
        Else
            dswqdat.Dispose()
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Adds an entry split across locations: exlocal and dep1 to dep10 are each multiplied by
    ''' qtyEmpaque and added to pexiste and pdeposito1 to pdeposito10, pentradasx grows by
    ''' qtyTotalCant times qtyEmpaque, ptotalentradas by CostoXUni times both, and pcostosalen is
    ''' recomputed in the same statement. Logs with flag 0 under Ndetalle and nrdoc. Returns True
    ''' only when the UPDATE succeeds.
    ''' </summary>
    Friend Function Set_AddIrrelevantProductos(ByVal laIdenti As String, ByVal qtyTotalCant As Double, ByVal qtyEmpaque As Double, ByVal CostoXUni As Double, ByVal exlocal As Double, ByVal dep1 As Double, ByVal dep2 As Double, ByVal dep3 As Double, ByVal dep4 As Double, ByVal dep5 As Double, ByVal dep6 As Double, ByVal dep7 As Double, ByVal dep8 As Double, ByVal dep9 As Double, ByVal dep10 As Double, ByVal Ndetalle As String, ByVal nrdoc As String) As Boolean

        Dim SuSqlX As String = "+"
        Dim Npteno As Short = 0
        ' Only an exact 0 is replaced by 1; every other size is used as given.
        If qtyEmpaque = 0 Then qtyEmpaque = 1
        Dim returnval As Boolean = False
        ' Example: qtyEmpaque 6, qtyTotalCant 2, exlocal 1 and dep1 1 give pexiste +6, pdeposito1
        ' +6, pentradasx +12 and, with CostoXUni 1.5, ptotalentradas +18. The split amounts are
        ' not compared with qtyTotalCant, so the locations and pentradasx move independently.
        If Module1.CrearVarios("UPDATE productos SET pexiste=pexiste" & SuSqlX & PrepararMontosDBLparaDB(exlocal * qtyEmpaque) & ",pdeposito1=pdeposito1" & SuSqlX & PrepararMontosDBLparaDB(dep1 * qtyEmpaque) & ",pdeposito2=pdeposito2" & SuSqlX & PrepararMontosDBLparaDB(dep2 * qtyEmpaque) & ",pdeposito3= pdeposito3" & SuSqlX & PrepararMontosDBLparaDB(dep3 * qtyEmpaque) & ",pdeposito4=pdeposito4" & SuSqlX & PrepararMontosDBLparaDB(dep4 * qtyEmpaque) & ",pdeposito5=pdeposito5" & SuSqlX & PrepararMontosDBLparaDB(dep5 * qtyEmpaque) & ",pdeposito6=pdeposito6" & SuSqlX & PrepararMontosDBLparaDB(dep6 * qtyEmpaque) & ",pdeposito7=pdeposito7" & SuSqlX & PrepararMontosDBLparaDB(dep7 * qtyEmpaque) & ",pdeposito8=pdeposito8" & SuSqlX & PrepararMontosDBLparaDB(dep8 * qtyEmpaque) & ",pdeposito9=pdeposito9" & SuSqlX & PrepararMontosDBLparaDB(dep9 * qtyEmpaque) & ",pdeposito10=pdeposito10" & SuSqlX & PrepararMontosDBLparaDB(dep10 * qtyEmpaque) & ",pentradasx=pentradasx " & SuSqlX & PrepararMontosDBLparaDB(qtyTotalCant * qtyEmpaque) & ",ptotalentradas=ptotalentradas " & SuSqlX & PrepararMontosDBLparaDB(CostoXUni * qtyEmpaque * qtyTotalCant) & ",pcostosalen=round((pcostoinventi+ptotalentradas) / (pinventarioinicial+pentradasx),2) WHERE pcode='" & laIdenti & "'", 0) Then
            ' The log receives the total quantity in units and the unit cost rather than the
            ' total.
            HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, Ndetalle, nrdoc, qtyTotalCant * qtyEmpaque, My_Formati(CostoXUni, decTot, 1), Npteno, 0)
            returnval = True
        End If
        Return returnval
    End Function

    ''' <summary>
    ''' Mirror of Set_AddIrrelevantProductos with every amount subtracted and the movement logged
    ''' with flag 1; pcostosalen is recomputed from the reduced totals in the same statement.
    ''' </summary>
    Friend Function Set_RemoveIrrelevantProductos(ByVal laIdenti As String, ByVal qtyTotalCant As Double, ByVal qtyEmpaque As Double, ByVal CostoXUni As Double, ByVal exlocal As Double, ByVal dep1 As Double, ByVal dep2 As Double, ByVal dep3 As Double, ByVal dep4 As Double, ByVal dep5 As Double, ByVal dep6 As Double, ByVal dep7 As Double, ByVal dep8 As Double, ByVal dep9 As Double, ByVal dep10 As Double, ByVal Ndetalle As String, ByVal nrdoc As String) As Boolean

        Dim SuSqlX As String = "-"
        Dim Npteno As Short = 1
        Dim retval As Boolean = False
        If qtyEmpaque = 0 Then qtyEmpaque = 1
        If Module1.CrearVarios("UPDATE productos SET pexiste=pexiste" & SuSqlX & PrepararMontosDBLparaDB(exlocal * qtyEmpaque) & ",pdeposito1=pdeposito1" & SuSqlX & PrepararMontosDBLparaDB(dep1 * qtyEmpaque) & ",pdeposito2=pdeposito2" & SuSqlX & PrepararMontosDBLparaDB(dep2 * qtyEmpaque) & ",pdeposito3= pdeposito3" & SuSqlX & PrepararMontosDBLparaDB(dep3 * qtyEmpaque) & ",pdeposito4=pdeposito4" & SuSqlX & PrepararMontosDBLparaDB(dep4 * qtyEmpaque) & ",pdeposito5=pdeposito5" & SuSqlX & PrepararMontosDBLparaDB(dep5 * qtyEmpaque) & ",pdeposito6=pdeposito6" & SuSqlX & PrepararMontosDBLparaDB(dep6 * qtyEmpaque) & ",pdeposito7=pdeposito7" & SuSqlX & PrepararMontosDBLparaDB(dep7 * qtyEmpaque) & ",pdeposito8=pdeposito8" & SuSqlX & PrepararMontosDBLparaDB(dep8 * qtyEmpaque) & ",pdeposito9=pdeposito9" & SuSqlX & PrepararMontosDBLparaDB(dep9 * qtyEmpaque) & ",pdeposito10=pdeposito10" & SuSqlX & PrepararMontosDBLparaDB(dep10 * qtyEmpaque) & ",pentradasx=pentradasx " & SuSqlX & PrepararMontosDBLparaDB(qtyTotalCant * qtyEmpaque) & ",ptotalentradas=ptotalentradas " & SuSqlX & PrepararMontosDBLparaDB(CostoXUni * qtyEmpaque * qtyTotalCant) & ",pcostosalen=round((pcostoinventi+ptotalentradas) / (pinventarioinicial+pentradasx),2) WHERE pcode='" & laIdenti & "'", 0) Then
            HistoricoMovimientosProductosDiarioLocaL(main.LblFecaja.Text, laIdenti, Ndetalle, nrdoc, qtyTotalCant * qtyEmpaque, My_Formati(CostoXUni, decTot, 1), Npteno, 0)
            retval = True
        End If
        Return retval
    End Function

    ''' <summary>
    ''' Removes Lacantidad of one product from site mSitio for an outgoing transfer, with no stock
    ''' check, no log and no other counter changed. Returns 1 on success and 3 on failure.
    ''' </summary>
    Friend Function Set_TRasladosEnviadosLocal(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal mSitio As String) As Integer
        Dim ExelVar As String = "pexiste=pexiste"
        Dim vlegarl As String = "-" & PrepararMontosDBLparaDB(Lacantidad)
        If mSitio = "D1" Then
            ExelVar = "pdeposito1=pdeposito1"
        ElseIf mSitio = "D2" Then
            ExelVar = "pdeposito2=pdeposito2"
        ElseIf mSitio = "D3" Then
            ExelVar = "pdeposito3=pdeposito3"
        ElseIf mSitio = "D4" Then
            ExelVar = "pdeposito4=pdeposito4"
        ElseIf mSitio = "D5" Then
            ExelVar = "pdeposito5=pdeposito5"
        ElseIf mSitio = "D6" Then
            ExelVar = "pdeposito6=pdeposito6"
        ElseIf mSitio = "D7" Then
            ExelVar = "pdeposito7=pdeposito7"
        ElseIf mSitio = "D8" Then
            ExelVar = "pdeposito8=pdeposito8"
        ElseIf mSitio = "D9" Then
            ExelVar = "pdeposito9=pdeposito9"
        ElseIf mSitio = "D10" Then
            ExelVar = "pdeposito10=pdeposito10"
        End If
        ExelVar = ExelVar & vlegarl

        ' Only the chosen location column changes in this statement.
        If CrearVarios("UPDATE productos SET " & ExelVar & " WHERE pcode='" & laIdenti & "'", 0) Then
            Return 1
        End If
        Return 3
    End Function
    ''' <summary>
    ''' Outgoing transfer for every row of combo laIdenti, type not consulted: each component loses
    ''' factor times Lacantidad at site mSitio. Returns 1 only when every component was updated.
    ''' </summary>
    Friend Function Set_TRasladosEnviados_CombosLocal(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal mSitio As String) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "venta")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim Ecnt As Integer = 0
        Dim grantotal As Double = 0.0
        For i As Integer = 0 To dswqdat.RowCount - 1
            grantotal = CDbl(dswqdat.Item(0, i).Value) * Lacantidad
            Dim ExelVar As String = "pexiste=pexiste"
            Dim vlegarl As String = "-" & PrepararMontosDBLparaDB(grantotal)
            If mSitio = "D1" Then
                ExelVar = "pdeposito1=pdeposito1"
            ElseIf mSitio = "D2" Then
                ExelVar = "pdeposito2=pdeposito2"
            ElseIf mSitio = "D3" Then
                ExelVar = "pdeposito3=pdeposito3"
            ElseIf mSitio = "D4" Then
                ExelVar = "pdeposito4=pdeposito4"
            ElseIf mSitio = "D5" Then
                ExelVar = "pdeposito5=pdeposito5"
            ElseIf mSitio = "D6" Then
                ExelVar = "pdeposito6=pdeposito6"
            ElseIf mSitio = "D7" Then
                ExelVar = "pdeposito7=pdeposito7"
            ElseIf mSitio = "D8" Then
                ExelVar = "pdeposito8=pdeposito8"
            ElseIf mSitio = "D9" Then
                ExelVar = "pdeposito9=pdeposito9"
            ElseIf mSitio = "D10" Then
                ExelVar = "pdeposito10=pdeposito10"
            End If
            ExelVar = ExelVar & vlegarl

            If CrearVarios("UPDATE productos SET " & ExelVar & " WHERE pcode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                Ecnt = Ecnt + 1
            End If
        Next
        If Ecnt = dswqdat.RowCount Then
            dswqdat.Dispose()
            Return 1
        Else
            dswqdat.Dispose()
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Adds Lacantidad of one product to site mSitio for an incoming transfer; counterpart of
    ''' Set_TRasladosEnviadosLocal with the same site mapping and no log.
    ''' </summary>
    Friend Function Set_TRasladosRecibidos(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal mSitio As String) As Integer
        Dim ExelVar As String = "pexiste=pexiste"
        Dim vlegarl As String = "+" & PrepararMontosDBLparaDB(Lacantidad)
        If mSitio = "D1" Then
            ExelVar = "pdeposito1=pdeposito1"
        ElseIf mSitio = "D2" Then
            ExelVar = "pdeposito2=pdeposito2"
        ElseIf mSitio = "D3" Then
            ExelVar = "pdeposito3=pdeposito3"
        ElseIf mSitio = "D4" Then
            ExelVar = "pdeposito4=pdeposito4"
        ElseIf mSitio = "D5" Then
            ExelVar = "pdeposito5=pdeposito5"
        ElseIf mSitio = "D6" Then
            ExelVar = "pdeposito6=pdeposito6"
        ElseIf mSitio = "D7" Then
            ExelVar = "pdeposito7=pdeposito7"
        ElseIf mSitio = "D8" Then
            ExelVar = "pdeposito8=pdeposito8"
        ElseIf mSitio = "D9" Then
            ExelVar = "pdeposito9=pdeposito9"
        ElseIf mSitio = "D10" Then
            ExelVar = "pdeposito10=pdeposito10"
        End If
        ExelVar = ExelVar & vlegarl
        If CrearVarios("UPDATE productos SET " & ExelVar & " WHERE pcode='" & laIdenti & "'", 0) Then
            Return 1
        End If
        Return 3
    End Function

    ''' <summary>
    ''' Incoming transfer for every row of combo laIdenti, type not consulted, adding factor times
    ''' Lacantidad at site mSitio; returns 1 only when every component was updated.
    ''' </summary>
    Friend Function Set_TRasladosRecibidos_Combos(ByVal laIdenti As String, ByVal Lacantidad As Double, ByVal mSitio As String) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 3
        Dim dswqdat As New DataGridView
        dswqdat.AllowUserToAddRows = False
        dswqdat.Columns.Clear()
        dswqdat.Rows.Clear()
        dswqdat.Columns.Add(0, "Cantidad")
        dswqdat.Columns.Add(1, "Codigo")
        dswqdat.Columns.Add(2, "Costo")
        dswqdat.Columns.Add(3, "venta")
        dswqdat.Columns.Add(4, "Tipo")
        MyData = New DataTable()
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2,ccosto,cventa1,cporc1,pdepaid FROM combosS where ccode1='" & laIdenti & "' order by ccode2 asc"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            dswqdat.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i As Integer = 0 To MyData.Rows.Count - 1
                    Dim ccanti As Double = MyData.Rows(i).Item("cporc1").ToString
                    Dim cposcto As Double = MyData.Rows(i).Item("ccosto").ToString
                    Dim cprttot As Double = MyData.Rows(i).Item("cventa1").ToString
                    dswqdat.Rows.Add(ccanti, MyData.Rows(i).Item("ccode2").ToString, cposcto, cprttot, MyData.Rows(i).Item("pdepaid").ToString)
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
                Return 3
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return 3
        End Try

        Dim Ecnt As Integer = 0
        Dim grantotal As Double = 0.0
        For i As Integer = 0 To dswqdat.RowCount - 1
            grantotal = CDbl(dswqdat.Item(0, i).Value) * Lacantidad
            Dim ExelVar As String = "pexiste=pexiste"
            Dim vlegarl As String = "+" & PrepararMontosDBLparaDB(grantotal)
            If mSitio = "D1" Then
                ExelVar = "pdeposito1=pdeposito1"
            ElseIf mSitio = "D2" Then
                ExelVar = "pdeposito2=pdeposito2"
            ElseIf mSitio = "D3" Then
                ExelVar = "pdeposito3=pdeposito3"
            ElseIf mSitio = "D4" Then
                ExelVar = "pdeposito4=pdeposito4"
            ElseIf mSitio = "D5" Then
                ExelVar = "pdeposito5=pdeposito5"
            ElseIf mSitio = "D6" Then
                ExelVar = "pdeposito6=pdeposito6"
            ElseIf mSitio = "D7" Then
                ExelVar = "pdeposito7=pdeposito7"
            ElseIf mSitio = "D8" Then
                ExelVar = "pdeposito8=pdeposito8"
            ElseIf mSitio = "D9" Then
                ExelVar = "pdeposito9=pdeposito9"
            ElseIf mSitio = "D10" Then
                ExelVar = "pdeposito10=pdeposito10"
            End If
            ExelVar = ExelVar & vlegarl
            If CrearVarios("UPDATE productos SET " & ExelVar & " WHERE pcode='" & dswqdat.Item(1, i).Value & "'", 0) Then
                Ecnt = Ecnt + 1
            End If
        Next
        If Ecnt = dswqdat.RowCount Then
            dswqdat.Dispose()
            Return 1
        Else
            dswqdat.Dispose()
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Same as Set_RellenarExistenciasLocales but reading through the branch connection (ConectaLe3
    ''' and CoNsus) into the same class fields, so a remote fill replaces any local values. pmedida
    ''' is not read, and every quantity goes through My_Formati with 3.
    ''' </summary>
    Private Function Set_RellenarExistenciasRemotas(ByVal laidenti As String) As Boolean
        ' On connection failure the fields keep their previous values, as in the local fill.
        If ConectaLe3(Suc_localHost.ToString, UserDordaBexRoot, PassDordaBexRoot, Suc_Global.ToString) = False Then Return False
        MyCommandsUS.Connection = CoNsus
        Dim Lcompr As String = ""
        Dim Flagok As Boolean
        Dim ModePreCost As Boolean = False
        MyData = New DataTable()
        MyCommandsUS.CommandText = "select pexiste,pdeposito1,pdeposito2,pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10,pcomprometido" & Lcompr & ",pproduce,pmoneydif FROM productos where pcode='" & laidenti & "'"
        lexist = 0.0
        ldep1 = 0.0
        ldep2 = 0.0
        ldep3 = 0.0
        ldep4 = 0.0
        ldep5 = 0.0
        ldep6 = 0.0
        ldep7 = 0.0
        ldep8 = 0.0
        ldep9 = 0.0
        ldep10 = 0.0
        lcomprmtd = 0.0
        lapart = 0.0
        lprduc = 0.0
        lvmoney = 0
        Flagok = False
        Try
            ' The shared adapter is pointed at the branch command here; every local query in the
            ' class sets SelectCommand again before filling, so they are not affected.
            MyAdapter.SelectCommand = MyCommandsUS
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                ' My_Formati receives the column text directly rather than a CDbl result.
                lexist = My_Formati(MyData.Rows(0).Item("pexiste").ToString, 3)
                ldep1 = My_Formati(MyData.Rows(0).Item("pdeposito1").ToString, 3)
                ldep2 = My_Formati(MyData.Rows(0).Item("pdeposito2").ToString, 3)
                ldep3 = My_Formati(MyData.Rows(0).Item("pdeposito3").ToString, 3)
                ldep4 = My_Formati(MyData.Rows(0).Item("pdeposito4").ToString, 3)
                ldep5 = My_Formati(MyData.Rows(0).Item("pdeposito5").ToString, 3)
                ldep6 = My_Formati(MyData.Rows(0).Item("pdeposito6").ToString, 3)
                ldep7 = My_Formati(MyData.Rows(0).Item("pdeposito7").ToString, 3)
                ldep8 = My_Formati(MyData.Rows(0).Item("pdeposito8").ToString, 3)
                ldep9 = My_Formati(MyData.Rows(0).Item("pdeposito9").ToString, 3)
                ldep10 = My_Formati(MyData.Rows(0).Item("pdeposito10").ToString, 3)
                lcomprmtd = My_Formati(MyData.Rows(0).Item("pcomprometido").ToString, 3)
                Dim Fflag As Boolean = False
                lapart = 0.0
                lprduc = My_Formati(MyData.Rows(0).Item("pproduce").ToString, 3)
                lvmoney = Val(MyData.Rows(0).Item("pmoneydif").ToString)
                Flagok = True
            End If
            CN_Close(CoNsus)
            Return Flagok
        Catch ex As Exception
            CN_Close(CoNsus)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends a transfer of ts_code by inserting one row into trasladomain through the branch
    ''' connection settings, and on success raises the local ptrasladoenviado by ts_quanty. Returns
    ''' 1 when the insert succeeds and 3 otherwise; the local update's result is not checked.
    ''' </summary>
    Friend Function Set_TrasladarProductoToMainEnSuc(ByVal ts_idorder As Integer, ByVal ts_dateorder As String, ByVal ts_tipotras As Byte, ByVal ts_code As String, ByVal ts_describe As String, ByVal ts_quanty As Double, ByVal ts_costoFCT As Double, ByVal ts_costodirecto As Double, ByVal ts_costoIndirecto As Double, ByVal ts_costofull As Double, ByVal ts_costototalPor As Double, ByVal ts_ubicfrom As Integer, ByVal ts_ubiclocal As Integer, ByVal ts_lotes As String, ByVal ts_fechalote As String, ByVal ts_talla As Integer, ByVal ts_color As Integer, ByVal ts_tipodoc As Integer, ByVal ts_userfrom As String, ByVal ts_pcfrom As String, ByVal ts_userlocal As String, ByVal ts_pclocal As String, ByVal ts_dateprocess As String, ByVal ts_pv1 As Double, ByVal ts_pr1 As Double, ByVal ts_pv2 As Double, ByVal ts_pr2 As Double, ByVal ts_pv3 As Double, ByVal ts_pr3 As Double, ByVal ts_pv4 As Double, ByVal ts_pr4 As Double, ByVal ts_pv5 As Double, ByVal ts_pr5 As Double, ByVal ts_moneda As Byte, ByVal ts_d0 As Double, ByVal ts_d1 As Double, ByVal ts_d2 As Double, ByVal ts_d3 As Double, ByVal ts_d4 As Double, ByVal ts_d5 As Double, ByVal ts_d6 As Double, ByVal ts_d7 As Double, ByVal ts_d8 As Double, ByVal ts_d9 As Double, ByVal ts_d10 As Double, ByVal ts_fail As Double) As Integer
        ' An empty lot date is replaced by a fixed default so FechaFormatedYMD always receives a
        ' value.
        If ts_fechalote = "" Then ts_fechalote = "1999-01-01"
        ' The description is cut to 100 characters and the four user and pc fields to 50 each with
        ' Left; ts_d0 to ts_d10 carry the per-location amounts.
        Dim q1 As String = "INSERT INTO trasladomain(ts_idorder,ts_dateorder,ts_tipotras,ts_code,ts_describe,ts_quanty,ts_costofct,ts_costodirecto,ts_costoindirecto,ts_costofull,ts_ubicfrom,ts_ubiclocal,ts_lotes,ts_fechalote,ts_talla,ts_color,ts_tipodoc,ts_userfrom,ts_pcfrom,ts_userlocal,ts_pclocal,ts_dateprocess,ts_pv1,ts_pr1,ts_pv2,ts_pr2,ts_pv3,ts_pr3,ts_pv4,ts_pr4,ts_pv5,ts_pr5,ts_moneda,ts_d0,ts_d1,ts_d2,ts_d3,ts_d4,ts_d5,ts_d6,ts_d7,ts_d8,ts_d9,ts_d10,ts_fail) VALUES(" & ts_idorder & ",'" & FechaFormatedYMD(ts_dateorder) & "'," & ts_tipotras & ",'" & ts_code & "','" & Left(ts_describe, 100) & "'," & PrepararMontosDBLparaDB(ts_quanty) & "," & PrepararMontosDBLparaDB(ts_costoFCT) & "," & PrepararMontosDBLparaDB(ts_costodirecto) & "," & PrepararMontosDBLparaDB(ts_costoIndirecto) & "," & PrepararMontosDBLparaDB(ts_costofull) & "," & ts_ubicfrom & "," & ts_ubiclocal & ",'" & ts_lotes & "','" & FechaFormatedYMD(ts_fechalote) & "'," & ts_talla & "," & ts_color & "," & ts_tipodoc & ",'" & Left(ts_userfrom, 50) & "','" & Left(ts_pcfrom, 50) & "','" & Left(ts_userlocal, 50) & "','" & Left(ts_pclocal, 50) & "','" & FechaFormatedYMD(ts_dateprocess) & "'," & PrepararMontosDBLparaDB(ts_pv1) & "," & PrepararMontosDBLparaDB(ts_pr1) & "," & PrepararMontosDBLparaDB(ts_pv2) & "," & PrepararMontosDBLparaDB(ts_pr2) & "," & PrepararMontosDBLparaDB(ts_pv3) & "," & PrepararMontosDBLparaDB(ts_pr3) & "," & PrepararMontosDBLparaDB(ts_pv4) & "," & PrepararMontosDBLparaDB(ts_pr4) & "," & PrepararMontosDBLparaDB(ts_pv5) & "," & PrepararMontosDBLparaDB(ts_pr5) & "," & ts_moneda & "," & PrepararMontosDBLparaDB(ts_d0) & "," & PrepararMontosDBLparaDB(ts_d1) & "," & PrepararMontosDBLparaDB(ts_d2) & "," & PrepararMontosDBLparaDB(ts_d3) & "," & PrepararMontosDBLparaDB(ts_d4) & "," & PrepararMontosDBLparaDB(ts_d5) & "," & PrepararMontosDBLparaDB(ts_d6) & "," & PrepararMontosDBLparaDB(ts_d7) & "," & PrepararMontosDBLparaDB(ts_d8) & "," & PrepararMontosDBLparaDB(ts_d9) & "," & PrepararMontosDBLparaDB(ts_d10) & "," & PrepararMontosDBLparaDB(ts_fail) & ")"

        ' The insert goes to the database named by Suc_localHost and Suc_Global, while the counter
        ' update below goes through CrearVarios.
        If Module1.CrearVariosSuc(Suc_localHost.ToString, UserDordaBexRoot, PassDordaBexRoot, Suc_Global.ToString, q1, 1) Then
            ' Location stock is not changed by this method; only ptrasladoenviado grows.
            Module1.CrearVarios("UPDATE productos SET ptrasladoenviado=ptrasladoenviado+" & PrepararMontosDBLparaDB(ts_quanty) & " WHERE pcode='" & ts_code & "'", 0)
            Return 1
        Else
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Updates the trasladomain row matched by order id, product code and quantity together,
    ''' storing Nopcion in ts_tipotras, the processing user, pc and date, and the per-location
    ''' amounts. Returns the Boolean from CrearVarios.
    ''' </summary>
    Friend Function Set_MarcarTrasladadoRecibidoFromMain(ByVal ts_idorder As Integer, ByVal Nopcion As Short, ByVal ts_dateprocess As String, ByVal ts_userlocal As String, ByVal ts_pclocal As String, ByVal ts_code As String, ByVal ts_quant As Double, ByVal ts_d0 As Double, ByVal ts_d1 As Double, ByVal ts_d2 As Double, ByVal ts_d3 As Double, ByVal ts_d4 As Double, ByVal ts_d5 As Double, ByVal ts_d6 As Double, ByVal ts_d7 As Double, ByVal ts_d8 As Double, ByVal ts_d9 As Double, ByVal ts_d10 As Double, ByVal ts_fail As Double) As Boolean
        ' An empty processing date is replaced by a fixed default before formatting.
        If ts_dateprocess = "" Then ts_dateprocess = "1999-01-01"

        Dim q1 As String = "Update trasladomain set ts_tipotras=" & Nopcion & ",ts_userlocal='" & ts_userlocal & "',ts_pclocal='" & ts_pclocal & "',ts_dateprocess='" & FechaFormatedYMD(ts_dateprocess) & "',ts_d0=" & PrepararMontosDBLparaDB(ts_d0) & ",ts_d1=" & PrepararMontosDBLparaDB(ts_d1) & ",ts_d2=" & PrepararMontosDBLparaDB(ts_d2) & ",ts_d3=" & PrepararMontosDBLparaDB(ts_d3) & ",ts_d4=" & PrepararMontosDBLparaDB(ts_d4) & ",ts_d5=" & PrepararMontosDBLparaDB(ts_d5) & ",ts_d6=" & PrepararMontosDBLparaDB(ts_d6) & ",ts_d7=" & PrepararMontosDBLparaDB(ts_d7) & ",ts_d8=" & PrepararMontosDBLparaDB(ts_d8) & ",ts_d9=" & PrepararMontosDBLparaDB(ts_d9) & ",ts_fail=" & PrepararMontosDBLparaDB(ts_fail) & ",ts_d10=" & PrepararMontosDBLparaDB(ts_d10) & " where ts_idorder=" & ts_idorder & " and ts_code='" & ts_code & "' and ts_quanty=" & PrepararMontosDBLparaDB(ts_quant)
        If Module1.CrearVarios(q1, 1) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Applies a received transfer: overwrites the product's cost columns and the five pventa/pporc
    ''' pairs with the transferred values, adds ts_quanty to ptrasladorecibido and each positive
    ''' per-location amount to its column, then marks the trasladomain row with option 1. Returns 1
    ''' when the product update succeeds and 3 otherwise; the result of the marking is ignored.
    ''' </summary>
    Friend Function Set_TrasladoRecibidoAplicadoFromMain(ByVal ts_idorder As Integer, ByVal ts_tipotras As Integer, ByVal ts_code As String, ByVal ts_describe As String, ByVal ts_quanty As Double, ByVal ts_costoFCT As Double, ByVal ts_costodirecto As Double, ByVal ts_costoIndirecto As Double, ByVal ts_costofull As Double, ByVal ts_costototalPor As Double, ByVal ts_ubicfrom As Integer, ByVal ts_ubiclocal As Integer, ByVal ts_lotes As String, ByVal ts_fechalote As String, ByVal ts_talla As Integer, ByVal ts_color As Integer, ByVal ts_tipodoc As Integer, ByVal ts_userlocal As String, ByVal ts_pclocal As String, ByVal ts_dateprocess As String, ByVal ts_pv1 As Double, ByVal ts_pr1 As Double, ByVal ts_pv2 As Double, ByVal ts_pr2 As Double, ByVal ts_pv3 As Double, ByVal ts_pr3 As Double, ByVal ts_pv4 As Double, ByVal ts_pr4 As Double, ByVal ts_pv5 As Double, ByVal ts_pr5 As Double, ByVal ts_moneda As Short, ByVal ts_d0 As Double, ByVal ts_d1 As Double, ByVal ts_d2 As Double, ByVal ts_d3 As Double, ByVal ts_d4 As Double, ByVal ts_d5 As Double, ByVal ts_d6 As Double, ByVal ts_d7 As Double, ByVal ts_d8 As Double, ByVal ts_d9 As Double, ByVal ts_d10 As Double, ByVal ts_fail As Double) As Short
        If ts_fechalote = "" Then ts_fechalote = "1999-01-01"
        Dim suiform As String = ""
        ' Only positive amounts are appended, each with a leading comma that follows the
        ' ptrasladorecibido term; ts_d0 0 and ts_d2 5 add only the pdeposito2 term.
        If ts_d0 > 0.0 Then suiform = suiform & ",pexiste=pexiste+" & PrepararMontosDBLparaDB(ts_d0)
        If ts_d1 > 0.0 Then suiform = suiform & ",pdeposito1=pdeposito1+" & PrepararMontosDBLparaDB(ts_d1)
        If ts_d2 > 0.0 Then suiform = suiform & ",pdeposito2=pdeposito2+" & PrepararMontosDBLparaDB(ts_d2)
        If ts_d3 > 0.0 Then suiform = suiform & ",pdeposito3=pdeposito3+" & PrepararMontosDBLparaDB(ts_d3)
        If ts_d4 > 0.0 Then suiform = suiform & ",pdeposito4=pdeposito4+" & PrepararMontosDBLparaDB(ts_d4)
        If ts_d5 > 0.0 Then suiform = suiform & ",pdeposito5=pdeposito5+" & PrepararMontosDBLparaDB(ts_d5)
        If ts_d6 > 0.0 Then suiform = suiform & ",pdeposito6=pdeposito6+" & PrepararMontosDBLparaDB(ts_d6)
        If ts_d7 > 0.0 Then suiform = suiform & ",pdeposito7=pdeposito7+" & PrepararMontosDBLparaDB(ts_d7)
        If ts_d8 > 0.0 Then suiform = suiform & ",pdeposito8=pdeposito8+" & PrepararMontosDBLparaDB(ts_d8)
        If ts_d9 > 0.0 Then suiform = suiform & ",pdeposito9=pdeposito9+" & PrepararMontosDBLparaDB(ts_d9)
        If ts_d10 > 0.0 Then suiform = suiform & ",pdeposito10=pdeposito10+" & PrepararMontosDBLparaDB(ts_d10)
        ' pgastos and pdesc1 both receive ts_costodirecto.
        Dim q1 As String = "UPDATE productos SET pcosto=" & PrepararMontosDBLparaDB(ts_costofull) & ",pcostoreal=" & PrepararMontosDBLparaDB(ts_costoFCT) & ",pgastos=" & PrepararMontosDBLparaDB(ts_costodirecto) & ",pdesc1=" & PrepararMontosDBLparaDB(ts_costodirecto) & ",pventa1=" & PrepararMontosDBLparaDB(ts_pv1) & ",pporc1=" & PrepararMontosDBLparaDB(ts_pr1) & ",pventa2=" & PrepararMontosDBLparaDB(ts_pv2) & ",pporc2=" & PrepararMontosDBLparaDB(ts_pr2) & ",pventa3=" & PrepararMontosDBLparaDB(ts_pv3) & ",pporc3=" & PrepararMontosDBLparaDB(ts_pr3) & ",pventa4=" & PrepararMontosDBLparaDB(ts_pv4) & ",pporc4=" & PrepararMontosDBLparaDB(ts_pr4) & ",pventa5=" & PrepararMontosDBLparaDB(ts_pv5) & ",pporc5=" & PrepararMontosDBLparaDB(ts_pr5) & ",ptrasladorecibido=ptrasladorecibido+" & PrepararMontosDBLparaDB(ts_quanty) & suiform & " WHERE pcode='" & ts_code & "';"
        If Module1.CrearVarios(q1, 1) Then
            ' The row is marked with the cash date from main.LblFecaja, not with ts_dateprocess.
            Set_MarcarTrasladadoRecibidoFromMain(ts_idorder, 1, main.LblFecaja.Text, ts_userlocal, ts_pclocal, ts_code, ts_quanty, ts_d0, ts_d1, ts_d2, ts_d3, ts_d4, ts_d5, ts_d6, ts_d7, ts_d8, ts_d9, ts_d10, ts_fail)
            Return 1
        Else
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Writes one Moveproducts row for a product: fills the class fields, sums the main location,
    ''' ten deposits, committed, apartado and in-production quantities into mexistefinal, and
    ''' inserts the movement with mprser 0. Callers run it after their UPDATE, so the recorded
    ''' existence is the figure after the movement. Returns False without inserting when the product
    ''' cannot be loaded.
    ''' </summary>
    Friend Function HistoricoMovimientosProductosDiarioLocaL(ByVal lafecha1 As String, ByVal elcodigo As String, ByVal descrip As String, ByVal NroDoc As String, ByVal SuCantidad As Double, ByVal SuPrecio As Double, ByVal EntraSaleInt As Short, ByVal InternalCode As Integer) As Boolean
        Dim retvar As Boolean = False
        If Set_RellenarExistenciasLocales(elcodigo) = False Then Return retvar
        ' Example: lexist 10, ldep1 5, lcomprmtd 2, lprduc 1 and the rest 0 give 18.
        Dim ncts2 As Double = My_Formati(lexist + ldep1 + ldep2 + ldep3 + ldep4 + ldep5 + ldep6 + ldep7 + ldep8 + ldep9 + ldep10 + lcomprmtd + lapart + lprduc, 3)
        ' Single quotes are removed from the description so it cannot close the SQL literal, and
        ' SuCantidad and SuPrecio have commas swapped for dots after culture conversion.
        ' EntraSaleInt goes to mlink: callers pass 1 for sales, consumption and production use,
        ' and 0 for reversals and entries.
        Dim q1 As String = "INSERT INTO Moveproducts(mcode,mdate,mdescribe,mdoc,mcantidad,mcosto,mmoney,mlink,mprser,mexistefinal,mdocinternal) VALUES('" & elcodigo & "','" & FechaFormatedYMD(lafecha1) & "','" & Replace(descrip, "'", "") & "','" & NroDoc & "'," & Replace(SuCantidad, ",", ".") & "," & Replace(SuPrecio, ",", ".") & "," & lvmoney & "," & EntraSaleInt & "," & 0 & "," & Replace(ncts2, ",", ".") & "," & InternalCode & ")"
        ' The return reports only whether the insert succeeded.
        If Module1.CrearVarios(q1, 0) Then
            retvar = True
        End If
        Return retvar
    End Function
    ''' <summary>
    ''' Service counterpart of the product log: inserts only when the service exists, writes mprser
    ''' 1 and mexistefinal 0, and uses lvmoney as the last product fill left it, since it fills no
    ''' fields itself.
    ''' </summary>
    Friend Function HistoricoMovimientosServicioDiarioLocaL(ByVal lafecha1 As String, ByVal elcodigo As String, ByVal descrip As String, ByVal NroDoc As String, ByVal SuCantidad As Double, ByVal SuPrecio As Double, ByVal EntraSaleInt As Short, ByVal InternalCode As Integer) As Boolean
        Dim retvar As Boolean = False
        If Get_ExisteServicio(elcodigo) = 0 Then Return retvar
        Dim ncts2 As Double = 0.0
        Dim q1 As String = "INSERT INTO Moveproducts(mcode,mdate,mdescribe,mdoc,mcantidad,mcosto,mmoney,mlink,mprser,mexistefinal,mdocinternal) VALUES('" & elcodigo & "','" & FechaFormatedYMD(lafecha1) & "','" & Replace(descrip, "'", "") & "','" & NroDoc & "'," & Replace(SuCantidad, ",", ".") & "," & Replace(SuPrecio, ",", ".") & "," & lvmoney & "," & EntraSaleInt & "," & 1 & "," & Replace(ncts2, ",", ".") & "," & InternalCode & ")"
        If Module1.CrearVarios(q1, 0) Then
            retvar = True
        End If
        Return retvar
    End Function

    ''' <summary>
    ''' Branch counterpart of the product log: fills the fields from the branch database and inserts
    ''' through CrearVariosSuc, so both the existence figure and the new row belong to the branch.
    ''' </summary>
    Friend Function HistoricoMovimientosProductosDiarioSucursal(ByVal lafecha1 As String, ByVal elcodigo As String, ByVal descrip As String, ByVal NroDoc As String, ByVal SuCantidad As Double, ByVal SuPrecio As Double, ByVal EntraSaleInt As Short, ByVal InternalCode As Integer) As Boolean
        Dim retvar As Boolean = False
        If Set_RellenarExistenciasRemotas(elcodigo) = False Then Return retvar
        Dim ncts2 As Double = My_Formati(lexist + ldep1 + ldep2 + ldep3 + ldep4 + ldep5 + ldep6 + ldep7 + ldep8 + ldep9 + ldep10 + lcomprmtd + lapart + lprduc, 3)
        Dim q1 As String = "INSERT INTO moveproducts(mcode,mdate,mdescribe,mdoc,mcantidad,mcosto,mmoney,mlink,mprser,mexistefinal,mdocinternal) VALUES('" & elcodigo & "','" & FechaFormatedYMD(lafecha1) & "','" & Replace(descrip, "'", "") & "','" & NroDoc & "'," & Replace(SuCantidad, ",", ".") & "," & Replace(SuPrecio, ",", ".") & "," & lvmoney & "," & EntraSaleInt & "," & 0 & "," & Replace(ncts2, ",", ".") & "," & InternalCode & ")"

        If Module1.CrearVariosSuc(Suc_localHost.ToString, UserDordaBexRoot, PassDordaBexRoot, Suc_Global.ToString, q1, 0) Then
            retvar = True
        End If
        Return retvar
    End Function

    ''' <summary>
    ''' Appends one tab-separated line (date, code, description, concept, document, quantity,
    ''' subtotal, tax, flag) to a monthly file under RutaMain, Empfolder and "Data\". Returns 1 on
    ''' success and 0 on any error, including a date that CDate cannot parse.
    ''' </summary>
    Friend Function Reportar_ServiciosCtrls(ByVal lafecha1 As String, ByVal elcodigo As String, ByVal descrip As String, ByVal conceptol As String, ByVal NroDoc As String, ByVal SuCantidad As Double, ByVal subTotal As Double, ByVal EntraSaleInt As Short, ByVal tottaxall As Double) As Integer
        Try


            ' CDate parses lafecha1 with the current culture; a failure goes to the catch.
            Dim fgj As Date = CDate(lafecha1)
            ' The month is zero-padded, so month 3 gives "03-" followed by the year, and each
            ' month writes to its own file.
            Dim Fxname As String = Format(fgj.Month, "00") & "-" & fgj.Year
            ' File number 1 is fixed for open, write and close; Append mode creates the file when
            ' it does not exist.
            FileOpen(1, RutaMain.ToString & Empfolder & "Data\" & "fSCTRLS-IN" & Fxname & ".Res", OpenMode.Append)
            ' Numbers are joined without conversion, so they appear in the current culture's
            ' format.
            Dim q1 As String = lafecha1 & vbTab & elcodigo & vbTab & descrip & vbTab & conceptol & vbTab & NroDoc & vbTab & SuCantidad & vbTab & subTotal & vbTab & tottaxall & vbTab & EntraSaleInt
            PrintLine(1, q1)
            ' The file is closed after every line, so each call opens it anew.
            FileClose(1)
            Return 1
        Catch ex As Exception
            FileClose(1)
            Return 0
        End Try
    End Function

End Class
