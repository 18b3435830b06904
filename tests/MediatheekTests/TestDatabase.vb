Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>
''' Each test starts from a fresh database made from mediatheek.sql, under the name that the
''' test project's App.config gives.
''' </summary>
Public Module TestDatabase

    Public Const Bestand As String = "mediatheek-test.db"

    Public Sub Nieuw()
        File.Delete(Bestand)
        Uitvoeren(File.ReadAllText("mediatheek.sql"))
    End Sub

    ''' <summary>
    ''' Runs SQL straight on the test database, apart from the code under test.
    ''' </summary>
    Public Function Uitvoeren(ByVal sSQL As String) As Object
        Using oCon As New SqliteConnection("Data Source=" & Bestand)
            oCon.Open()
            Using oCmd As New SqliteCommand(sSQL, oCon)
                Return oCmd.ExecuteScalar()
            End Using
        End Using
    End Function

End Module
