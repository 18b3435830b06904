' Reads and writes rows of tblAlbum_Ontlener. The Get methods run a SELECT through
' clsDatabase.GetDT, turn every returned row into a clsOntlening and return them in an ArrayList.
' The insert, update and delete methods each open their own OleDbConnection from the
' ConnectionString app setting and run one parameterized command. VoegOntleningToe first gets
' MAX(OntleningID)+1 from getVolgendOntleningId and writes that id back into the passed object
' before inserting, while GetOntleningByAlbumId2 builds on GetOntleningen and filters in memory
' instead of in SQL. All statements use OleDb positional ? placeholders, so parameters must be
' added in the order their placeholders appear.
Imports Mediatheek.Data
Imports System.Data
Imports System.Configuration
Imports System.Data.OleDb

Public Class clsOntleningDA

    ''' <summary>
    ''' Returns every row of tblAlbum_Ontlener with no filter, in whatever order the provider yields
    ''' them since there is no ORDER BY; an empty table gives an empty ArrayList, not Nothing.
    ''' </summary>
    Public Shared Function GetOntleningen() As ArrayList

        Try
            Dim sSQL As String = "SELECT * FROM tblAlbum_Ontlener"
            Dim rRow As DataRow
            Dim dt As DataTable
            dt = clsDatabase.GetDT(sSQL)
            Dim ontleningen As New ArrayList()


            For Each rRow In dt.Rows

                Dim sOntleningId As String = Convert.ToString(rRow("OntleningID"))
                Dim sAlbumId As String = Convert.ToString(rRow("AlbumID"))
                Dim sOntlenerId As String = Convert.ToString(rRow("OntlenerID"))
                ' The date columns pass through Convert.ToString and are then converted back to
                ' Date implicitly, so the text is parsed with the current culture; a DBNull column
                ' becomes an empty string, which cannot be converted to Date and makes the whole
                ' call throw.
                Dim DatumIn As Date = Convert.ToString(rRow("DatumIn"))
                Dim DatumUit As Date = Convert.ToString(rRow("DatumUit"))
                Dim sInBezit As String = Convert.ToString(rRow("InBezit"))
                ' The constructor takes DatumUit before DatumIn, the reverse of the order they are
                ' read in above; every mapper in this class passes them this way.
                Dim oOntlening As clsOntlening = New clsOntlening(sOntleningId, sAlbumId, sOntlenerId, DatumUit, DatumIn, sInBezit)
                ontleningen.Add(oOntlening)
            Next

            Return ontleningen
        Catch ex As Exception
            ' Throw without an argument rethrows the original exception with its stack trace, so
            ' callers see database and conversion errors unchanged.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' The result is an ArrayList even for a lookup by OntleningID: it holds one element per
    ''' matching row and is empty when the id does not exist.
    ''' </summary>
    Public Shared Function GetOntleningById(ByVal sIdGevonden As String) As ArrayList
        Try
            Dim sSQL As String = "SELECT * FROM tblAlbum_Ontlener WHERE OntleningID=?"
            Dim rRow As DataRow
            Dim dt As DataTable
            ' The OleDb provider binds by position, so the parameter name is only a label and the
            ' single value fills the single ?.
            dt = clsDatabase.GetDT(sSQL, New OleDbParameter("@OntleningID", sIdGevonden))
            Dim ontleningen As New ArrayList()

            For Each rRow In dt.Rows

                Dim sOntleningId As String = Convert.ToString(rRow("OntleningID"))
                Dim sAlbumId As String = Convert.ToString(rRow("AlbumID"))
                Dim sOntlenerId As String = Convert.ToString(rRow("OntlenerID"))
                Dim DatumIn As Date = Convert.ToString(rRow("DatumIn"))
                Dim DatumUit As Date = Convert.ToString(rRow("DatumUit"))
                Dim sInBezit As String = Convert.ToString(rRow("InBezit"))
                Dim oOntlening As clsOntlening = New clsOntlening(sOntleningId, sAlbumId, sOntlenerId, DatumUit, DatumIn, sInBezit)
                ontleningen.Add(oOntlening)
            Next

            Return ontleningen
        Catch ex As Exception
            Throw
        End Try

    End Function

    Public Shared Function GetOntleningByBeschikbaar() As ArrayList
        Try
            ' Only rows whose InBezit column holds the text 'Ja' are returned; the filter runs in
            ' the database, not in the loop below.
            Dim sSQL As String = "SELECT * FROM tblAlbum_Ontlener WHERE InBezit='Ja'"
            Dim rRow As DataRow
            Dim dt As DataTable
            dt = clsDatabase.GetDT(sSQL)
            Dim ontleningen As New ArrayList()

            For Each rRow In dt.Rows

                Dim sOntleningId As String = Convert.ToString(rRow("OntleningID"))
                Dim sAlbumId As String = Convert.ToString(rRow("AlbumID"))
                Dim sOntlenerId As String = Convert.ToString(rRow("OntlenerID"))
                Dim DatumIn As Date = Convert.ToString(rRow("DatumIn"))
                Dim DatumUit As Date = Convert.ToString(rRow("DatumUit"))
                Dim sInBezit As String = Convert.ToString(rRow("InBezit"))
                Dim oOntlening As clsOntlening = New clsOntlening(sOntleningId, sAlbumId, sOntlenerId, DatumUit, DatumIn, sInBezit)
                ontleningen.Add(oOntlening)
            Next

            Return ontleningen
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Shared Function GetOntleningByAlbumId(ByVal sAlbumID As String) As ArrayList
        Try
            Dim sSQL As String = "SELECT * FROM tblAlbum_Ontlener WHERE AlbumID=?"
            Dim rRow As DataRow
            Dim dt As DataTable
            dt = clsDatabase.GetDT(sSQL, New OleDbParameter("@AlbumID", sAlbumID))
            Dim ontleningen As New ArrayList()

            For Each rRow In dt.Rows

                Dim sOntleningId As String = Convert.ToString(rRow("OntleningID"))
                ' The ByVal parameter is overwritten with the row's own AlbumID; the caller's
                ' variable is unaffected, and since the WHERE clause already matched on it, the
                ' value is the stored form of the same id.
                sAlbumID = Convert.ToString(rRow("AlbumID"))
                Dim sOntlenerId As String = Convert.ToString(rRow("OntlenerID"))
                Dim DatumIn As Date = Convert.ToString(rRow("DatumIn"))
                Dim DatumUit As Date = Convert.ToString(rRow("DatumUit"))
                Dim sInBezit As String = Convert.ToString(rRow("InBezit"))
                Dim oOntlening As clsOntlening = New clsOntlening(sOntleningId, sAlbumID, sOntlenerId, DatumUit, DatumIn, sInBezit)
                ontleningen.Add(oOntlening)
            Next

            Return ontleningen
        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Loads the whole table through GetOntleningen and returns the first clsOntlening whose
    ''' AlbumId equals sAlbumId, or Nothing when none does, because oTeOntlenenCd is never assigned
    ''' otherwise. With rows for albums 3, 5, 3 a call for "3" returns whichever 3 GetDT delivered
    ''' first. There is no Try, so errors from GetOntleningen reach the caller directly.
    ''' </summary>
    Public Shared Function GetOntleningByAlbumId2(ByVal sAlbumId As String) As clsOntlening
        Dim oTeOntlenenCd As clsOntlening
        For Each oOntlening As clsOntlening In GetOntleningen()

            If (oOntlening.AlbumId = sAlbumId) Then
                oTeOntlenenCd = oOntlening
                Exit For
            End If

        Next

        Return oTeOntlenenCd
    End Function

    Public Shared Function GetOntleningByOntlenerId(ByVal sOntlenerID As String) As ArrayList
        Try
            Dim sSQL As String = "SELECT * FROM tblAlbum_Ontlener WHERE OntlenerID=?"
            Dim rRow As DataRow
            Dim dt As DataTable
            dt = clsDatabase.GetDT(sSQL, New OleDbParameter("@OntlenerID", sOntlenerID))
            Dim ontleningen As New ArrayList()

            For Each rRow In dt.Rows

                Dim sOntleningId As String = Convert.ToString(rRow("OntleningID"))
                Dim sAlbumId As String = Convert.ToString(rRow("AlbumID"))
                Dim DatumIn As Date = Convert.ToString(rRow("DatumIn"))
                Dim DatumUit As Date = Convert.ToString(rRow("DatumUit"))
                Dim sInBezit As String = Convert.ToString(rRow("InBezit"))
                ' The OntlenerID comes from the argument rather than the row, which gives the same
                ' value because the WHERE clause filtered on it.
                Dim oOntlening As clsOntlening = New clsOntlening(sOntleningId, sAlbumId, sOntlenerID, DatumUit, DatumIn, sInBezit)
                ontleningen.Add(oOntlening)
            Next

            Return ontleningen
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Inserts oOntlening as a new row and, as a side effect, replaces its OntleningId with the
    ''' generated one, so the caller can read the new id from the same object afterwards.
    ''' </summary>
    Public Shared Sub VoegOntleningToe(ByVal oOntlening As clsOntlening)
        Dim sConnectionString As String = ConfigurationSettings.AppSettings("ConnectionString")
        Dim oOleDbConnection As New OleDbConnection(sConnectionString)

        oOleDbConnection.Open()
        Dim oOleDbCommand As OleDbCommand = oOleDbConnection.CreateCommand()

        ' The id must be assigned before the parameters are built, because the OntleningID
        ' parameter below reads it from the object.
        oOntlening.OntleningId = getVolgendOntleningId()

        Dim sSQL As String = "INSERT INTO tblAlbum_Ontlener(OntleningID,AlbumID,OntlenerID,DatumIn,DatumUit,InBezit)VALUES(?,?,?,?,?,?)"


        ' Parameters are added in the same order as the column list and the ? placeholders;
        ' swapping two Add calls would store values in the wrong columns, with no error when their
        ' types happen to be compatible.
        Dim oOntleningIdParameter As OleDbParameter = New OleDbParameter("@OntleningID", oOntlening.OntleningId)
        Dim oAlbumIdParameter As OleDbParameter = New OleDbParameter("@AlbumID", oOntlening.AlbumId)
        Dim oOntlenerIdParameter As OleDbParameter = New OleDbParameter("@OntlenerID", oOntlening.OntlenerId)
        Dim oDatumInParameter As OleDbParameter = New OleDbParameter("@DatumIn", oOntlening.DatumIn)
        Dim oDatumUitParameter As OleDbParameter = New OleDbParameter("@DatumUit", oOntlening.DatumUit)
        Dim oInBezitParameter As OleDbParameter = New OleDbParameter("@InBezit", oOntlening.InBezit)

        'voeg de parameters toe
        oOleDbCommand.CommandText = sSQL
        oOleDbCommand.Parameters.Add(oOntleningIdParameter)
        oOleDbCommand.Parameters.Add(oAlbumIdParameter)
        oOleDbCommand.Parameters.Add(oOntlenerIdParameter)
        oOleDbCommand.Parameters.Add(oDatumInParameter)
        oOleDbCommand.Parameters.Add(oDatumUitParameter)
        oOleDbCommand.Parameters.Add(oInBezitParameter)

        'voer uit
        Try
            ' The Finally closes the connection whether the insert succeeds or throws; an
            ' exception still propagates to the caller.
            oOleDbCommand.ExecuteNonQuery()
        Finally
            'sluit connectie
            oOleDbConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Computes the next OntleningID as the current maximum plus one, so a maximum of 7 gives 8. On
    ''' an empty table MAX returns NULL, Convert.ToInt32 throws InvalidCastException on DBNull,
    ''' iMaxID becomes 0 and the result is 1.
    ''' </summary>
    Private Shared Function getVolgendOntleningId() As Integer
        Try

            Dim iMaxID As Integer
            Dim sSql As String = "SELECT MAX(OntleningID) FROM tblAlbum_Ontlener"
            Try

                iMaxID = Convert.ToInt32(clsDatabase.ExecuteScalar(sSql))

            Catch ex As InvalidCastException
                iMaxID = 0

            End Try
            Return iMaxID + 1

        Finally

        End Try
    End Function


    ''' <summary>
    ''' Overwrites every non-key column of the row whose OntleningID equals oOntlening.OntleningId;
    ''' if no row has that id, the UPDATE affects nothing and raises no error. The Function declares
    ''' no return type and has no Return, so it yields Nothing.
    ''' </summary>
    Public Shared Function WijzigOntlening(ByVal oOntlening As clsOntlening)
        Dim oOleDbConnection As OleDbConnection
        Try
            Dim sConnectionString As String = ConfigurationSettings.AppSettings("ConnectionString")
            oOleDbConnection = New OleDbConnection(sConnectionString)
            oOleDbConnection.Open()

            'Creatie Commando
            Dim oOleDbCommand As OleDbCommand = oOleDbConnection.CreateCommand()
            '    'Bind met de methode de parameters van eht database commando
            Dim sSQL As String = "UPDATE tblAlbum_Ontlener SET AlbumID=?, OntlenerID=?, DatumIn=?, DatumUit=?, InBezit=? WHERE OntleningID=?"


            Dim oAlbumIdParameter As OleDbParameter = New OleDbParameter("@AlbumID", oOntlening.AlbumId)
            Dim oOntlenerIdParameter As OleDbParameter = New OleDbParameter("@OntlenerID", oOntlening.OntlenerId)
            Dim oDatumInParameter As OleDbParameter = New OleDbParameter("@DatumIn", oOntlening.DatumIn)
            Dim oDatumUitParameter As OleDbParameter = New OleDbParameter("@DatumUit", oOntlening.DatumUit)
            Dim oInBezitParameter As OleDbParameter = New OleDbParameter("@InBezit", oOntlening.InBezit)
            ' The key parameter is added last because its ? is the last one in the statement,
            ' after the five SET placeholders.
            Dim oOntleningIdParameter As OleDbParameter = New OleDbParameter("@OntleningID", oOntlening.OntleningId)


            oOleDbCommand.CommandText = sSQL
            oOleDbCommand.Parameters.Add(oAlbumIdParameter)
            oOleDbCommand.Parameters.Add(oOntlenerIdParameter)
            oOleDbCommand.Parameters.Add(oDatumInParameter)
            oOleDbCommand.Parameters.Add(oDatumUitParameter)
            oOleDbCommand.Parameters.Add(oInBezitParameter)
            oOleDbCommand.Parameters.Add(oOntleningIdParameter)


            'voer Sql uit
            oOleDbCommand.ExecuteNonQuery()
            'sluit connectie
            oOleDbConnection.Close()

        Catch ex As Exception
            Throw
        Finally
            ' The Nothing check covers a failure before the connection was assigned; calling Close
            ' again after the one in the Try is harmless on an OleDbConnection.
            If Not oOleDbConnection Is Nothing Then
                oOleDbConnection.Close()
                oOleDbConnection.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the row with the given integer id; an id that does not exist deletes nothing and
    ''' does not throw.
    ''' </summary>
    Public Shared Function VerwijderOntlening(ByVal iOntleningId As Integer)

        Dim oOleDbConnection As OleDbConnection
        Try
            Dim sConnectionString As String = ConfigurationSettings.AppSettings("ConnectionString")
            oOleDbConnection = New OleDbConnection(sConnectionString)
            oOleDbConnection.Open()

            'Creatie Commando
            Dim oOleDbCommand As OleDbCommand = oOleDbConnection.CreateCommand()
            '    'Bind met de methode de parameters van eht database commando
            Dim sSQL As String = "DELETE FROM tblAlbum_Ontlener WHERE OntleningID=?"

            Dim oOntleningIdParameter As OleDbParameter = New OleDbParameter("@OntleningID", iOntleningId)


            oOleDbCommand.CommandText = sSQL
            oOleDbCommand.Parameters.Add(oOntleningIdParameter)


            'voer Sql uit
            oOleDbCommand.ExecuteNonQuery()
            'sluit connectie
            oOleDbConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not oOleDbConnection Is Nothing Then
                oOleDbConnection.Close()
                oOleDbConnection.Dispose()
            End If
        End Try
    End Function

End Class
