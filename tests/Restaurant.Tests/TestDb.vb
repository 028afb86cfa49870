<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
''' <summary>Points the program's connection globals at the test database that .ci/db-setup.sh loads.</summary>
Public Module TestDb
    Public Sub UseTestDatabase()
        Ser_localHost = "127.0.0.1"
        DBGlobal = If(Environment.GetEnvironmentVariable("RESTAURANT_TEST_DB"), "restaurant_test")
        UserDordaBexRoot = "restaurant"
        PassDordaBexRoot = "restaurant"
    End Sub

    ''' <summary>Disposes the windows earlier tests left open (a shown Pagos), which main's day start and end count as open windows.</summary>
    Public Sub CerrarVentanas()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList : f.Dispose() : Next
    End Sub

    ''' <summary>Answers every dialog that opens while accion runs, as a user would: a message box gets Yes/OK, a password prompt admin/admin.</summary>
    Public Sub ConRespuestas(accion As Action)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If Not f.Modal Then Continue For
                                   For Each c In f.Controls.OfType(Of TextBox) : c.Text = "admin" : Next
                                   Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes OrElse x.DialogResult = DialogResult.OK)
                                   If b IsNot Nothing Then b.PerformClick() Else f.DialogResult = DialogResult.OK
                               Next
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Stop()
        End Try
    End Sub
End Module
