' Creates the shared database where it does not exist yet, as the program's Startup does.
<CollectionDefinition("Northwind", DisableParallelization:=True)>
Public Class NorthwindDatabase
    Public Sub New()
        Using db As New NorthwindEntities
            If Not db.DatabaseExists() Then db.CreateDatabase()
        End Using
    End Sub
End Class
