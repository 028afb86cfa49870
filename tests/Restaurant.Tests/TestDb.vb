<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
''' <summary>Points the program's connection globals at the test database that .ci/db-setup.sh loads.</summary>
Public Module TestDb
    Public Sub UseTestDatabase()
        Ser_localHost = "127.0.0.1"
        DBGlobal = "restaurant_test"
        UserDordaBexRoot = "restaurant"
        PassDordaBexRoot = "restaurant"
    End Sub
End Module
