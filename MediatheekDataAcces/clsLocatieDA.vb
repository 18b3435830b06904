' Reads tblLocatie rows into clsLocatie objects holding id, LocRek, LocVak, LocSchap, LocSoort and
' MaxAantal, and adds, updates and deletes those rows. The numbered GetLocaties functions narrow
' the search step by step: all rows, then by LocRek, then by LocRek and LocVak, then by LocRek,
' LocVak and LocSchap. Each passes its values to ClsDatabase.GetDT as positional parameters.
' GetLocatieByID and GetId run the same id query; only the former shows a message box before
' rethrowing. Inserts take their id from getVolgendLocatieid, while updates and deletes open their
' own connection from the ConnectionString app setting and clean it up in Finally.
Imports Mediatheek.Data
Imports System.Data.OleDb
Public Class clsLocatieDA
    Private Sub New()
        ' niet te instantiëren 
    End Sub
    ''' <summary>
    ''' Returns every location, one clsLocatie per row with all six columns as strings; NULL columns
    ''' become empty strings, and an empty table gives an empty list.
    ''' </summary>
    Public Shared Function GetLocaties() As ArrayList
        Try
            Dim sSql As String

            sSql = "SELECT * FROM tblLocatie"
            Dim oTableLocaties As DataTable
            oTableLocaties = ClsDatabase.GetDT(sSql)
            Dim Locaties As New ArrayList
            For Each oRow As DataRow In oTableLocaties.Rows
                Dim sLocatieID As String
                Dim sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal As String

                ' Columns are read and passed to the clsLocatie constructor in the order
                ' LocatieID, LocRek, LocVak, LocSchap, LocSoort, MaxAantal, and every reader in
                ' this class keeps that order.
                sLocatieID = Convert.ToString(oRow("LocatieID"))
                sLocRek = Convert.ToString(oRow("LocRek"))
                sLocVak = Convert.ToString(oRow("LocVak"))
                sLocSchap = Convert.ToString(oRow("LocSchap"))
                sLocSoort = Convert.ToString(oRow("LocSoort"))
                sMaxAantal = Convert.ToString(oRow("MaxAantal"))

                Dim oLocatie As New clsLocatie(sLocatieID, sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal)
                Locaties.Add(oLocatie)

            Next
            Return Locaties

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Filters on the rek alone, so passing "A" returns every vak and schap in rek A; a rek with no
    ''' rows gives an empty list.
    ''' </summary>
    Public Shared Function GetLocaties2(ByVal sRekGekozen As String) As ArrayList
        Try
            Dim sSql As String

            sSql = "SELECT * FROM tblLocatie WHERE LocRek=?"
            Dim oTableLocaties As DataTable
            oTableLocaties = ClsDatabase.GetDT(sSql, New OleDbParameter("@LocRek", sRekGekozen))
            Dim Locaties As New ArrayList
            For Each oRow As DataRow In oTableLocaties.Rows
                Dim sLocatieID As String
                Dim sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal As String

                sLocatieID = Convert.ToString(oRow("LocatieID"))
                sLocRek = Convert.ToString(oRow("LocRek"))
                sLocVak = Convert.ToString(oRow("LocVak"))
                sLocSchap = Convert.ToString(oRow("LocSchap"))
                sLocSoort = Convert.ToString(oRow("LocSoort"))
                sMaxAantal = Convert.ToString(oRow("MaxAantal"))

                Dim oLocatie As New clsLocatie(sLocatieID, sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal)
                Locaties.Add(oLocatie)

            Next
            Return Locaties

        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Narrows GetLocaties2 by also requiring the vak, and both conditions must hold.
    ''' </summary>
    Public Shared Function GetLocaties3(ByVal sRekGekozen As String, ByVal sVakGekozen As String) As ArrayList
        Try
            Dim sSql As String

            sSql = "SELECT * FROM tblLocatie WHERE LocRek=? and LocVak =?"
            Dim oTableLocaties As DataTable
            ' The parameters follow the ? placeholders in the WHERE clause, rek first and vak
            ' second, because OleDb binds them by position.
            oTableLocaties = ClsDatabase.GetDT(sSql, New OleDbParameter("@LocRek", sRekGekozen), New OleDbParameter("@LocVak", sVakGekozen))
            Dim Locaties As New ArrayList
            For Each oRow As DataRow In oTableLocaties.Rows
                Dim sLocatieID As String
                Dim sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal As String

                sLocatieID = Convert.ToString(oRow("LocatieID"))
                sLocRek = Convert.ToString(oRow("LocRek"))
                sLocVak = Convert.ToString(oRow("LocVak"))
                sLocSchap = Convert.ToString(oRow("LocSchap"))
                sLocSoort = Convert.ToString(oRow("LocSoort"))
                sMaxAantal = Convert.ToString(oRow("MaxAantal"))

                Dim oLocatie As New clsLocatie(sLocatieID, sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal)
                Locaties.Add(oLocatie)

            Next
            Return Locaties

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' The narrowest filter: rek, vak and schap must all match, so only the locations of one schap
    ''' are returned.
    ''' </summary>
    Public Shared Function GetLocaties4(ByVal sRekGekozen As String, ByVal sVakGekozen As String, ByVal sSchapGekozen As String) As ArrayList
        Try
            Dim sSql As String

            sSql = "SELECT * FROM tblLocatie WHERE LocRek=? and LocVak =? And LocSchap = ?"
            Dim oTableLocaties As DataTable
            ' Three positional parameters in placeholder order; swapping two would filter on the
            ' wrong column without any error.
            oTableLocaties = ClsDatabase.GetDT(sSql, New OleDbParameter("@LocRek", sRekGekozen), New OleDbParameter("@LocVak", sVakGekozen), New OleDbParameter("@LocSchap", sSchapGekozen))
            Dim Locaties As New ArrayList
            For Each oRow As DataRow In oTableLocaties.Rows
                Dim sLocatieID As String
                Dim sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal As String

                sLocatieID = Convert.ToString(oRow("LocatieID"))
                sLocRek = Convert.ToString(oRow("LocRek"))
                sLocVak = Convert.ToString(oRow("LocVak"))
                sLocSchap = Convert.ToString(oRow("LocSchap"))
                sLocSoort = Convert.ToString(oRow("LocSoort"))
                sMaxAantal = Convert.ToString(oRow("MaxAantal"))

                Dim oLocatie As New clsLocatie(sLocatieID, sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal)
                Locaties.Add(oLocatie)

            Next
            Return Locaties

        Catch ex As Exception
            Throw
        End Try
    End Function


#Region "Zoek locatie op id"
    ''' <summary>
    ''' Returns a list that is empty when no location has that id.
    ''' </summary>
    Public Shared Function GetLocatieByID(ByVal sID As String) As ArrayList
        Try
            Dim sSql As String
            sSql = "SELECT * FROM tblLocatie " & _
            "WHERE LocatieID=?"
            Dim oTableLocaties As DataTable
            oTableLocaties = ClsDatabase.GetDT(sSql, New OleDbParameter("@LocatieID", sID))
            Dim Locaties As New ArrayList
            For Each oRow As DataRow In oTableLocaties.Rows


                ' Reassigns the ByVal argument from the row, leaving the caller's value unchanged.
                sID = Convert.ToString(oRow("LocatieID"))
                Dim sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal As String
                sLocRek = Convert.ToString(oRow("LocRek"))
                sLocVak = Convert.ToString(oRow("LocVak"))
                sLocSchap = Convert.ToString(oRow("LocSchap"))
                sLocSoort = Convert.ToString(oRow("LocSoort"))
                sMaxAantal = Convert.ToString(oRow("MaxAantal"))
                Dim oLocatie As New clsLocatie(sID, sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal)
                Locaties.Add(oLocatie)
            Next
            Return Locaties

        Catch ex As Exception
            ' Shows the full exception text in a message box titled for this lookup, then rethrows
            ' so the caller still gets the exception.
            MsgBox(ex.ToString, , "Fout bij locatie opzoeken op id.")
            Throw

        End Try

    End Function
#End Region

    ''' <summary>
    ''' Runs the same query as GetLocatieByID but without the message box, leaving all error
    ''' handling to the caller.
    ''' </summary>
    Public Shared Function GetId(ByVal sIdGekozen As String) As ArrayList
        Try
            Dim sSql As String
            sSql = "SELECT * FROM tblLocatie " & _
            "WHERE LocatieID=?"

            Dim oTableLocaties As DataTable
            oTableLocaties = ClsDatabase.GetDT(sSql, New OleDbParameter("@LocatieID", sIdGekozen))
            Dim Locaties As New ArrayList
            For Each oRow As DataRow In oTableLocaties.Rows

                Dim sLocatieId As String
                Dim sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal As String

                sLocatieId = Convert.ToString(oRow("LocatieID"))
                sLocRek = Convert.ToString(oRow("LocRek"))
                sLocVak = Convert.ToString(oRow("LocVak"))
                sLocSchap = Convert.ToString(oRow("LocSchap"))
                sLocSoort = Convert.ToString(oRow("LocSoort"))
                sMaxAantal = Convert.ToString(oRow("MaxAantal"))


                Dim oLocatie As New clsLocatie(sLocatieId, sLocRek, sLocVak, sLocSchap, sLocSoort, sMaxAantal)
                Locaties.Add(oLocatie)
            Next
            Return Locaties

        Catch ex As Exception
            Throw

        End Try

    End Function
#Region "Toevoegen"

    ''' <summary>
    ''' Inserts a location under a freshly computed id, writing that id back into oLocatie before
    ''' the insert runs, so the object keeps it even if the insert fails.
    ''' </summary>
    Public Shared Sub VoegLocatieToe(ByVal oLocatie As clsLocatie)
        Dim sConnectionString As String = _
                System.Configuration.ConfigurationSettings.AppSettings("ConnectionString")
        Dim oConnection As New OleDbConnection(sConnectionString)
        oConnection.Open()
        Dim oCommand As OleDbCommand = oConnection.CreateCommand
        ' The different letter case in the call does not matter, because Visual Basic identifiers
        ' are case-insensitive; this calls the private getVolgendLocatieid below.
        oLocatie.ID = getVolgendLocatieID()
        Dim sInsert As String = _
            "INSERT INTO tblLocatie" & _
            "(LocatieID,LocRek,LocVak,LocSchap,LocSoort,MaxAantal)" & _
            "VALUES(?,?,?,?,?,?)"

        Dim oIdParam As New OleDbParameter("@LocatieID", oLocatie.ID)
        Dim oRekParam As New OleDbParameter("@LocRek", oLocatie.Rek)
        Dim oVakParam As New OleDbParameter("@LocVak", oLocatie.Vak)
        Dim oSchapParam As New OleDbParameter("@LocSchap", oLocatie.Schap)
        Dim oSoortParam As New OleDbParameter("@LocSoort", oLocatie.Soort)
        Dim oMaxParam As New OleDbParameter("@MaxAantal", oLocatie.MaxAantal)


        oCommand.CommandText = sInsert
        ' The six Adds follow the INSERT column list one for one, since OleDb fills the ?
        ' placeholders by position.
        oCommand.Parameters.Add(oIdParam)
        oCommand.Parameters.Add(oRekParam)
        oCommand.Parameters.Add(oVakParam)
        oCommand.Parameters.Add(oSchapParam)
        oCommand.Parameters.Add(oSoortParam)
        oCommand.Parameters.Add(oMaxParam)

        Try
            oCommand.ExecuteNonQuery()
        Finally
            ' Closes the connection whether or not ExecuteNonQuery throws.
            oConnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Private helper called from VoegLocatieToe; with a highest LocatieId of 12 it returns 13.
    ''' </summary>
    Private Shared Function getVolgendLocatieid() As Integer
        Try
            Dim iLocatieid As Integer
            Dim sScalar As String
            sScalar = "SELECT MAX(LocatieId) FROM tblLocatie"
            ' An empty table gives NULL, which ends with 0 here, so the first id handed out is 1.
            ' A failing query throws.
            Try

                iLocatieid = Convert.ToInt32(clsDatabase.ExecuteScalar(sScalar))

            Catch ex As InvalidCastException
                iLocatieid = 0
            End Try

            Return iLocatieid + 1

        Finally

        End Try

    End Function
#End Region
#Region "Wijzigen"

    ''' <summary>
    ''' Overwrites all five descriptive columns of the row whose LocatieID equals oLocatie.Id, which
    ''' is the same property as ID because case does not matter. The id itself is not changed, and
    ''' if no row has it, nothing is updated and no error is raised.
    ''' </summary>
    Public Shared Function WijzigLocatie(ByVal oLocatie As clsLocatie)
        Dim oConnectie As OleDbConnection
        Try

            Dim sConnectionString As String = _
                System.Configuration.ConfigurationSettings.AppSettings("ConnectionString")
            Dim oConnection As New OleDbConnection(sConnectionString)
            ' Kept in oConnectie, which is declared outside the Try, so the Finally block can
            ' close and dispose it.
            oConnectie = oConnection
            oConnection.Open()
            Dim oCommand As OleDbCommand = oConnection.CreateCommand

            Dim sUpdate As String = _
            "UPDATE tblLocatie SET LocRek=?, LocVak=?, LocSchap=?, LocSoort=?, MaxAantal=? WHERE LocatieID=?"

            Dim oLocRekParam As New OleDbParameter("@LocRek", oLocatie.Rek)
            Dim oLocVakParam As New OleDbParameter("@LocVak", oLocatie.Vak)
            Dim oLocSchapParam As New OleDbParameter("@LocSchap", oLocatie.Schap)
            Dim oLocSoortParam As New OleDbParameter("@LocSoort", oLocatie.Soort)
            Dim oMaxAantalParam As New OleDbParameter("@MaxAantal", oLocatie.MaxAantal)
            ' Added last because it fills the WHERE placeholder, which follows the five SET
            ' placeholders.
            Dim oLocIdParam As New OleDbParameter("@LocatieID", oLocatie.Id)


            oCommand.CommandText = sUpdate
            oCommand.Parameters.Add(oLocRekParam)
            oCommand.Parameters.Add(oLocVakParam)
            oCommand.Parameters.Add(oLocSchapParam)
            oCommand.Parameters.Add(oLocSoortParam)
            oCommand.Parameters.Add(oMaxAantalParam)
            oCommand.Parameters.Add(oLocIdParam)

            oCommand.ExecuteNonQuery()
            oConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            ' oConnectie is Nothing only when reading the setting or constructing the connection
            ' threw; a second Close after the one in the Try does nothing on an already closed
            ' connection.
            If Not oConnectie Is Nothing Then
                oConnectie.Close()
                oConnectie.Dispose()
            End If
        End Try

    End Function
#End Region
#Region "Verwijderen"
    ''' <summary>
    ''' Takes the id as an Integer, whereas VerwijderLied takes a string; when no row matches,
    ''' nothing is deleted and no exception is raised.
    ''' </summary>
    Public Shared Function VerwijderLocatie(ByVal iId As Integer)
        Dim oConnectie As OleDbConnection
        Try

            Dim sConnectionString As String = _
                System.Configuration.ConfigurationSettings.AppSettings("ConnectionString")
            Dim oConnection As New OleDbConnection(sConnectionString)
            oConnectie = oConnection
            oConnection.Open()
            Dim oCommand As OleDbCommand = oConnection.CreateCommand


            Dim sDelete As String = "DELETE FROM tblLocatie WHERE LocatieID=?"

            Dim oIdParam As New OleDbParameter("@LocatieID", iId)

            oCommand.CommandText = sDelete
            oCommand.Parameters.Add(oIdParam)

            oCommand.ExecuteNonQuery()
            oConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            ' The same cleanup as in WijzigLocatie: the connection is closed and disposed on both
            ' success and failure.
            If Not oConnectie Is Nothing Then
                oConnectie.Close()
                oConnectie.Dispose()
            End If
        End Try

    End Function
#End Region

End Class
