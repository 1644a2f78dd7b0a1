Namespace My

    Partial Friend Class MyApplication

        ' Creates the database from the model where it does not exist yet (the in-memory
        ' stand-in then loads its data); a real server's database is left as it is.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Using db As New NorthwindEntities
                If Not db.DatabaseExists() Then db.CreateDatabase()
            End Using
        End Sub
    End Class
End Namespace
