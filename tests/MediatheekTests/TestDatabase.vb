Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>
''' Each test starts from a fresh database made from mediatheek.sql, under the name that the
''' test project's App.config gives.
''' </summary>
Public Module TestDatabase

    Public Sub Nieuw()
        File.Delete("mediatheek-test.db")
        Using oCon As New SqliteConnection(Configuration.ConfigurationSettings.AppSettings("ConnectionString"))
            oCon.Open()
            Using oCmd As New SqliteCommand(File.ReadAllText("mediatheek.sql"), oCon)
                oCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Module
