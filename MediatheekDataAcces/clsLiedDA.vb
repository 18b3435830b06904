' Reads, numbers, adds, updates and deletes rows of tblLied as clsLied objects built from LiedID,
' LiedNaam and LiedDuur. Reads go through ClsDatabase.GetDT and clsDatabase.ExecuteScalar. Writes
' each open their own OleDb connection from the ConnectionString app setting and close it when the
' command ends. VoegLiedToe relies on getVolgendLiedId to assign the id. WijzigLied and
' VerwijderLied use the id the caller already holds.
Imports Mediatheek.Data
Imports System.Data.OleDb

Public Class clsLiedDA
    Private Sub New()
        ' niet te instantiëren: dit is een 'Shared Class'
    End Sub


    ''' <summary>
    ''' Builds one clsLied per row; every column goes through Convert.ToString, so NULL values
    ''' arrive as empty strings, and an empty table gives an empty list.
    ''' </summary>
    Public Shared Function GetLiedjes() As ArrayList
        Try
            Dim sSqlLied As String

            sSqlLied = "SELECT * FROM tblLied"
            Dim oTableLieds As DataTable

            oTableLieds = ClsDatabase.GetDT(sSqlLied)
            Dim Liedjes As New ArrayList
            For Each oRow As DataRow In oTableLieds.Rows
                Dim sLiedID, sLiedNaam, sLiedDuur As String

                sLiedID = Convert.ToString(oRow("LiedID"))
                sLiedNaam = Convert.ToString(oRow("LiedNaam"))
                sLiedDuur = Convert.ToString(oRow("LiedDuur"))



                Dim oLied As New clsLied(sLiedID, sLiedNaam, sLiedDuur)
                Liedjes.Add(oLied)

            Next

            Return Liedjes

        Catch ex As Exception
            Throw
        End Try

    End Function


#Region "return volgend lied id"
    ''' <summary>
    ''' The next id is the highest LiedID plus one; for example, 41 gives 42. An empty table
    ''' yields 0 here, and so id 1; a failing query throws.
    ''' </summary>
    Public Shared Function getVolgendLiedId() As Integer
        Try
            Dim iLiedID As Integer
            Dim sScalar As String
            sScalar = "SELECT MAX(LiedID) FROM tblLied"
            Try

                iLiedID = Convert.ToInt32(clsDatabase.ExecuteScalar(sScalar))

            Catch ex As InvalidCastException
                iLiedID = 0
            End Try

            Return iLiedID + 1

        Finally

        End Try

    End Function
#End Region

#Region "Zoek een lied op ID"
    ''' <summary>
    ''' Unlike the other lookups in these classes, this returns a single clsLied, not a list.
    ''' </summary>
    Public Shared Function GetLiedByID(ByVal sLiedID As String) As clsLied
        Dim sSql As String
        sSql = "SELECT * FROM tblLied " & _
        "WHERE LiedID=?"
        Dim oTableLieds As DataTable
        oTableLieds = ClsDatabase.GetDT(sSql, New OleDbParameter("@LiedID", sLiedID))
        Dim sLiedNaam, sLiedDuur As String
        ' With several matching rows, each pass overwrites the variables, so the values of the
        ' last row are kept.
        For Each oRow As DataRow In oTableLieds.Rows
            sLiedID = Convert.ToString(oRow("LiedID"))
            sLiedNaam = Convert.ToString(oRow("LiedNaam"))
            sLiedDuur = Convert.ToString(oRow("LiedDuur"))
        Next

        ' When no row matches, the loop never runs, so the clsLied gets the argument as its id and
        ' Nothing for name and duration.
        Dim oLied As New clsLied(sLiedID, sLiedNaam, sLiedDuur)
        Return oLied

    End Function
#End Region
    'invoegen
    Public Shared Sub VoegLiedToe(ByVal oLied As clsLied)
        Dim sConnectionString As String = _
                System.Configuration.ConfigurationSettings.AppSettings("ConnectionString")
        Dim oConnection As New OleDbConnection(sConnectionString)
        oConnection.Open()
        Dim oCommand As OleDbCommand = oConnection.CreateCommand
        ' The id is assigned to the caller's object before the insert, and it stays set even if
        ' the insert fails.
        oLied.LiedID = getVolgendLiedId()
        Dim sInsert As String = _
            "INSERT INTO tblLied" & _
            "(LiedID,LiedNaam,LiedDuur)" & _
            "VALUES(?,?,?)"

        Dim oIDParam As New OleDbParameter("@LiedID", oLied.LiedID)
        Dim oNaamParam As New OleDbParameter("@LiedNaam", oLied.LiedNaam)
        Dim oDuurParam As New OleDbParameter("@LiedDuur", oLied.LiedDuur)


        oCommand.CommandText = sInsert
        ' OleDb binds ? placeholders by the order of Parameters.Add, not by name, so the Adds must
        ' follow the column list.
        oCommand.Parameters.Add(oIDParam)
        oCommand.Parameters.Add(oNaamParam)
        oCommand.Parameters.Add(oDuurParam)


        Try
            oCommand.ExecuteNonQuery()
        Finally
            oConnection.Close()
        End Try

    End Sub

    'wijzigen
    Public Shared Function WijzigLied(ByVal oLied As clsLied)
        ' Updates name and duration of the row whose LiedID equals oLied.LiedID; the id itself is
        ' never changed, and an unknown id updates no rows without raising an error.
        Dim oConnectie As OleDbConnection
        Try

            Dim sConnectionString As String = _
                System.Configuration.ConfigurationSettings.AppSettings("ConnectionString")
            Dim oConnection As New OleDbConnection(sConnectionString)
            ' Copied into oConnectie, which is declared outside the Try, so the Finally block can
            ' still reach the connection.
            oConnectie = oConnection
            oConnection.Open()
            Dim oCommand As OleDbCommand = oConnection.CreateCommand

            Dim sUpdate As String = _
            "UPDATE tblLied SET LiedNaam=?, LiedDuur=? WHERE LiedID=?"


            Dim oLiedNaamParam As New OleDbParameter("@LiedNaam", oLied.LiedNaam)
            Dim oLiedDuurParam As New OleDbParameter("@LiedDuur", oLied.LiedDuur)
            Dim oLiedIDParam As New OleDbParameter("@LiedID", oLied.LiedID)

            oCommand.CommandText = sUpdate
            oCommand.Parameters.Add(oLiedNaamParam)
            oCommand.Parameters.Add(oLiedDuurParam)
            ' The id parameter is added last because it fills the WHERE placeholder, which follows
            ' the two SET placeholders.
            oCommand.Parameters.Add(oLiedIDParam)

            oCommand.ExecuteNonQuery()
            oConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            ' oConnectie stays Nothing if reading the setting or building the connection throws,
            ' and the check guards that case; calling Close again on a connection already closed
            ' in the Try does nothing.
            If Not oConnectie Is Nothing Then
                oConnectie.Close()
                oConnectie.Dispose()
            End If
        End Try

    End Function
#Region "Verwijderen"
    ''' <summary>
    ''' Deletes by the string id passed in; when no row has that id, nothing is removed and no error
    ''' is raised.
    ''' </summary>
    Public Shared Function VerwijderLied(ByVal sLiedId As String)
        Dim oConnectie As OleDbConnection
        Try

            Dim sConnectionString As String = _
                System.Configuration.ConfigurationSettings.AppSettings("ConnectionString")
            Dim oConnection As New OleDbConnection(sConnectionString)
            oConnectie = oConnection
            oConnection.Open()
            Dim oCommand As OleDbCommand = oConnection.CreateCommand

            Dim sDelete As String = "DELETE FROM tblLied WHERE LiedID=?"
            Dim oLiedIDParam As New OleDbParameter("@LiedID", sLiedId)
            oCommand.CommandText = sDelete
            oCommand.Parameters.Add(oLiedIDParam)

            oCommand.ExecuteNonQuery()
            oConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not oConnectie Is Nothing Then
                oConnectie.Close()
                oConnectie.Dispose()
            End If
        End Try

    End Function

#End Region
End Class
