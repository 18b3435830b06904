Imports Mediatheek.Data
Imports System.Data.OleDb
Imports System.Configuration

Public Class clsOntlenerDA

    ''' <summary>
    ''' Alle ontleners uit de databank worden als een ArrayList-object geretourneerd.
    ''' </summary>
    ''' <returns>Een ArrayList met clsOntlener-objecten.</returns>
    Public Shared Function GetOntleners() As ArrayList
        Try
            ' Rows are sorted by Achternaam, so the list follows surname order. An empty table
            ' gives an empty list.
            Dim sSQL As String = "SELECT * FROM tblOntlener ORDER BY Achternaam"
            Dim dt As DataTable = clsDatabase.GetDT(sSQL)

            Dim lst As ArrayList = New ArrayList()
            For Each dr As DataRow In dt.Rows
                ' Every column is read with Convert.ToString, so a DBNull field becomes an empty
                ' string and the birth date arrives as text. The nine values go to the clsOntlener
                ' constructor in this fixed order.
                Dim strId As String = Convert.ToString(dr("OntlenerID"))
                Dim strVoornaam As String = Convert.ToString(dr("Voornaam"))
                Dim strAchternaam As String = Convert.ToString(dr("Achternaam"))
                Dim strAdres As String = Convert.ToString(dr("StraatEnNr"))
                Dim strPostCode As String = Convert.ToString(dr("Postcode"))
                Dim strGemeente As String = Convert.ToString(dr("Gemeente"))
                Dim strGeboorteDatum As String = Convert.ToString(dr("Geboortedatum"))
                Dim strTelefoon As String = Convert.ToString(dr("Telefoon"))
                Dim strEmail As String = Convert.ToString(dr("Email"))

                Dim oOntlener As Mediatheek.Data.clsOntlener = New Mediatheek.Data.clsOntlener(strId, strVoornaam, strAchternaam, strAdres, strPostCode, strGemeente, strGeboorteDatum, strTelefoon, strEmail)
                lst.Add(oOntlener)
            Next
            Return lst
        Catch ex As Exception
            Throw

        End Try
    End Function

    ''' <summary>
    ''' Van alle ontleners in een collectie de lijst van ontleners ophalen die naar aanleiding van de ingegeven argumenten, wordt doorgegeven als argument
    ''' </summary>
    ''' <param name="sNaamGekozen">De geselecteerde achternaam in de x-linkcombobox.</param>
    ''' <returns>Een ArrayList met de relevante clsOntlener-objecten voor de ingeven gekozen achternaam.</returns>
    Public Shared Function GetOntleners2(ByVal sNaamGekozen As String) As ArrayList
        Try
            ' The query matches Achternaam exactly and has no ORDER BY, so rows come in the order
            ' the database chooses. A surname with no borrowers gives an empty list.
            Dim sSQL As String = "SELECT * FROM tblOntlener " & "WHERE Achternaam=?"
            Dim pAchternaam As New OleDbParameter("@Achternaam", sNaamGekozen)
            ' GetDT receives the parameter together with the SQL, which has a single ? placeholder
            ' for it.
            Dim dt As DataTable = clsDatabase.GetDT(sSQL, pAchternaam)

            Dim lst As ArrayList = New ArrayList()
            For Each dr As DataRow In dt.Rows
                Dim strId As String = Convert.ToString(dr("OntlenerID"))
                Dim strVoornaam As String = Convert.ToString(dr("Voornaam"))
                Dim strAchternaam As String = Convert.ToString(dr("Achternaam"))
                Dim strAdres As String = Convert.ToString(dr("StraatEnNr"))
                Dim strPostCode As String = Convert.ToString(dr("Postcode"))
                Dim strGemeente As String = Convert.ToString(dr("Gemeente"))
                Dim strGeboorteDatum As String = Convert.ToString(dr("Geboortedatum"))
                Dim strTelefoon As String = Convert.ToString(dr("Telefoon"))
                Dim strEmail As String = Convert.ToString(dr("Email"))

                Dim oOntlener As Mediatheek.Data.clsOntlener = New Mediatheek.Data.clsOntlener(strId, strVoornaam, strAchternaam, strAdres, strPostCode, strGemeente, strGeboorteDatum, strTelefoon, strEmail)
                lst.Add(oOntlener)
            Next
            Return lst
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Van alle ontleners in een collectie de lijst van ontleners ophalen die beantwoorden aan de ingeven argumenten
    ''' </summary>
    ''' <param name="sIdGevonden">ID in tblOntleners van de geselecteerde ontlener in de treeview</param>
    ''' <returns>Een ArrayList die de gezochte ontlener bevat (1 item)</returns>
    Public Shared Function GetOntlenersById(ByVal sIdGevonden As String) As ArrayList
        Try
            ' The ID is sent as a string parameter. The list is empty when no row matches;
            ' otherwise it holds the rows with that OntlenerID.
            Dim sSQL As String = "SELECT * FROM tblOntlener " & "WHERE OntlenerID=?"
            Dim pID As New OleDbParameter("@OntlenerID", sIdGevonden)
            Dim dt As DataTable = clsDatabase.GetDT(sSQL, pID)

            Dim lst As ArrayList = New ArrayList()
            For Each dr As DataRow In dt.Rows
                Dim strId As String = Convert.ToString(dr("OntlenerID"))
                Dim strVoornaam As String = Convert.ToString(dr("Voornaam"))
                Dim strAchternaam As String = Convert.ToString(dr("Achternaam"))
                ' DataRow lookup by name tries an exact match first and then a case-insensitive
                ' one, so StraatenNr reaches the StraatEnNr column.
                Dim strAdres As String = Convert.ToString(dr("StraatenNr"))
                Dim strPostCode As String = Convert.ToString(dr("Postcode"))
                Dim strGemeente As String = Convert.ToString(dr("Gemeente"))
                Dim strGeboorteDatum As String = Convert.ToString(dr("Geboortedatum"))
                Dim strTelefoon As String = Convert.ToString(dr("Telefoon"))
                Dim strEmail As String = Convert.ToString(dr("Email"))

                Dim oOntlener As Mediatheek.Data.clsOntlener = New Mediatheek.Data.clsOntlener(strId, strVoornaam, strAchternaam, strAdres, strPostCode, strGemeente, strGeboorteDatum, strTelefoon, strEmail)
                lst.Add(oOntlener)
            Next
            Return lst
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Van alle ontleners in een collectie de ontlener ophalen die beantwoorden aan de ingeven argumenten
    ''' </summary>
    ''' <param name="sOntlenerID2">ID van de geselecteerde ontlener in de treeview</param>
    ''' <returns>De gezochte ontlener, of Nothing als die niet gevonden wordt.</returns>
    Public Shared Function GetOntlenersById2(ByVal sOntlenerID2 As String) As clsOntlener
        ' This local is never assigned, so it stays Nothing. It is returned only when the loop
        ' finds no match.
        Dim oOntlenerGevonden As clsOntlener

        ' The whole table is reloaded through GetOntleners and each Id is compared as a string, so
        ' every call costs a full read.
        For Each oOntlener As clsOntlener In GetOntleners()
            If oOntlener.Id = sOntlenerID2 Then
                Return oOntlener
            End If
        Next
        Return oOntlenerGevonden
    End Function


    ''' <summary>
    ''' Counts borrowers per municipality. The count is aliased as OntlenerID so that it lands in
    ''' the Id property: if three rows share one Gemeente, that item gets Id 3. COUNT(Gemeente)
    ''' skips nulls, so the group of rows without a Gemeente gets a count of 0.
    ''' </summary>
    Public Shared Function GetOntlenersPerGemeente() As ArrayList
        Dim sSQL As String = "SELECT Gemeente, COUNT(Gemeente) as OntlenerID FROM tblOntlener " & "GROUP BY Gemeente"
        Dim dt As DataTable = clsDatabase.GetDT(sSQL)

        Dim lst As ArrayList = New ArrayList()

        For Each dr As DataRow In dt.Rows
            ' Only Gemeente and Id are set on each object. The other properties keep whatever the
            ' parameterless constructor gives them.
            Dim oOntlener As New clsOntlener()
            oOntlener.Gemeente = dr("Gemeente")
            oOntlener.Id = dr("OntlenerID")

            lst.Add(oOntlener)
        Next

        Return lst
    End Function


    ''' <summary>
    ''' Van alle ontleners in een collectie de lijst van ontleners ophalen die naar aanleiding van de ingegeven argumenten, wordt doorgegeven als argument
    ''' </summary>
    ''' <param name="sNaamGekozen">De geselecteerde achternaam in de x-linkcombobox.</param>
    ''' <param name="sVoorNaamGekozen">De geselecteerde voornaam in de x-linkcombobox.</param>
    ''' <returns>Een ArrayList met de relevante clsOntlener-objecten voor de ingeven gekozen achter- en voornaam.</returns>
    Public Shared Function GetOntleners3(ByVal sNaamGekozen As String, ByVal sVoorNaamGekozen As String) As ArrayList
        Try
            ' Both placeholders are positional, so the Achternaam parameter must be passed before
            ' the Voornaam parameter.
            Dim sSQL As String = "SELECT * FROM tblOntlener WHERE Achternaam=?  and Voornaam=? "
            Dim pAchternaam As New OleDbParameter("@Achternaam", sNaamGekozen)
            Dim pVoornaam As New OleDbParameter("@Voornaam", sVoorNaamGekozen)
            Dim dt As DataTable = clsDatabase.GetDT(sSQL, pAchternaam, pVoornaam)

            Dim lst As ArrayList = New ArrayList()
            For Each dr As DataRow In dt.Rows
                ' - verwijst naar de kolomnaam in de dR((rij))variabele
                Dim strId As String = Convert.ToString(dr("OntlenerID"))
                Dim strVoornaam As String = Convert.ToString(dr("Voornaam"))
                Dim strAchternaam As String = Convert.ToString(dr("Achternaam"))
                Dim strAdres As String = Convert.ToString(dr("StraatEnNr"))
                Dim strPostCode As String = Convert.ToString(dr("Postcode"))
                Dim strGemeente As String = Convert.ToString(dr("Gemeente"))
                Dim strGeboorteDatum As String = Convert.ToString(dr("Geboortedatum"))
                Dim strTelefoon As String = Convert.ToString(dr("Telefoon"))
                Dim strEmail As String = Convert.ToString(dr("Email"))

                Dim oOntlener As Mediatheek.Data.clsOntlener = New Mediatheek.Data.clsOntlener(strId, strVoornaam, strAchternaam, strAdres, strPostCode, strGemeente, strGeboorteDatum, strTelefoon, strEmail)
                lst.Add(oOntlener)
            Next
            Return lst
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Inserts oOntlener as a new row. Its Id is replaced before the insert, so any Id the caller
    ''' set is ignored, and afterwards the caller's object holds the stored Id.
    ''' </summary>
    Public Shared Sub VoegOntlener(ByVal oOntlener As clsOntlener)
        Dim sConnStr As String = ConfigurationSettings.AppSettings("ConnectionString")
        Dim cnn As OleDbConnection = New OleDbConnection(sConnStr)
        cnn.Open()

        Dim cmd As OleDbCommand = cnn.CreateCommand()
        ' Hier de ID van de automatisch gegenereerde ID van een nieuwe ontlener
        oOntlener.Id = getVolgendOntlenerId()

        Dim sSQL As String
        sSQL = "INSERT INTO tblOntlener(OntlenerID,Voornaam,Achternaam,StraatEnNr,Postcode,Gemeente,Geboortedatum,Telefoon,Email)VALUES(?,?,?,?,?,?,?,?,?)"
        ' The nine parameters are added in the same order as the column list, because OleDb binds
        ' ? placeholders by position.
        Dim pID As New OleDbParameter("@OntlenerID", oOntlener.Id)
        Dim pVoornaam As New OleDbParameter("@Voornaam", oOntlener.VoorNaam)
        Dim pAchternaam As New OleDbParameter("@Achternaam", oOntlener.AchterNaam)
        Dim pAdres As New OleDbParameter("@StraatEnNr", oOntlener.Adres)
        Dim pPostCode As New OleDbParameter("@Postcode", oOntlener.PostCode)
        Dim pGemeente As New OleDbParameter("@Gemeente", oOntlener.Gemeente)
        Dim pGeboorteDatum As New OleDbParameter("@Geboortedatum", oOntlener.GeboorteDatum)
        Dim pTelefoon As New OleDbParameter("@Telefoon", oOntlener.Telefoon)
        Dim pEmail As New OleDbParameter("@Email", oOntlener.Email)

        cmd.CommandText = sSQL
        cmd.Parameters.Add(pID)
        cmd.Parameters.Add(pVoornaam)
        cmd.Parameters.Add(pAchternaam)
        cmd.Parameters.Add(pAdres)
        cmd.Parameters.Add(pPostCode)
        cmd.Parameters.Add(pGemeente)
        cmd.Parameters.Add(pGeboorteDatum)
        cmd.Parameters.Add(pTelefoon)
        cmd.Parameters.Add(pEmail)

        Try
            cmd.ExecuteNonQuery()
        Finally
            cnn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the highest OntlenerID plus one, so a maximum of 40 gives 41. An empty table yields
    ''' DBNull, the conversion throws InvalidCastException, and the first borrower gets 1.
    ''' </summary>
    Private Shared Function getVolgendOntlenerId() As Integer
        Try
            Dim sSQL As String = "SELECT MAX(OntlenerID) FROM tblOntlener"
            Dim iId As Integer


            Try
                ' we hebben reeds ontleners
                iId = Convert.ToInt32(clsDatabase.ExecuteScalar(sSQL))
            Catch ex As InvalidCastException
                ' geen ontleners
                iId = 0
            End Try
            Return (iId + 1)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Updates every column except the key, for the row whose OntlenerID equals oOntlener.Id. If no
    ''' row matches, nothing changes and no error is raised.
    ''' </summary>
    Public Shared Function WijzigOntlener(ByVal oOntlener As clsOntlener)
        Dim cmd As OleDbCommand
        Dim cnn As OleDbConnection

        Try
            Dim sConnStr As String = ConfigurationSettings.AppSettings("ConnectionString")
            cnn = New OleDbConnection(sConnStr)
            cnn.Open()

            cmd = cnn.CreateCommand()

            ' oOntlener.Id hoort niet bij de wijzig-commando; moet bovenaan staren in de parameters van het andere commando

            Dim sSQL As String = "UPDATE tblOntlener SET Voornaam=?, Achternaam=?, StraatEnNr=?, Postcode=?, Gemeente=?, Geboortedatum=? , Telefoon=?, Email=? WHERE OntlenerID=?"
            Dim pVoornaam As New OleDbParameter("@Voornaam", oOntlener.VoorNaam)
            Dim pAchternaam As New OleDbParameter("@Achternaam", oOntlener.AchterNaam)
            Dim pAdres As New OleDbParameter("@StraatEnNr", oOntlener.Adres)
            Dim pPostCode As New OleDbParameter("@Postcode", oOntlener.PostCode)
            Dim pGemeente As New OleDbParameter("@Gemeente", oOntlener.Gemeente)
            Dim pGeboorteDatum As New OleDbParameter("@Geboortedatum", oOntlener.GeboorteDatum)
            Dim pTelefoon As New OleDbParameter("@Telefoon", oOntlener.Telefoon)
            Dim pEmail As New OleDbParameter("@Email", oOntlener.Email)
            ' The ID parameter is created and added last because its ? is the final one, in the
            ' WHERE clause.
            Dim pOntlenerID As New OleDbParameter("@OntlenerID", oOntlener.Id)

            cmd.CommandText = sSQL
            cmd.Parameters.Add(pVoornaam)
            cmd.Parameters.Add(pAchternaam)
            cmd.Parameters.Add(pAdres)
            cmd.Parameters.Add(pPostCode)
            cmd.Parameters.Add(pGemeente)
            cmd.Parameters.Add(pGeboorteDatum)
            cmd.Parameters.Add(pTelefoon)
            cmd.Parameters.Add(pEmail)
            cmd.Parameters.Add(pOntlenerID)

            cmd.ExecuteNonQuery()
            cnn.Close()
        Catch ex As Exception
            Throw
        Finally
            ' The Finally runs on success and on error. Close is allowed on an already closed
            ' connection, so the second close after a successful update has no effect.
            If Not cnn Is Nothing Then
                cnn.Close()
                cnn.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes the borrower row by its integer ID. Link rows in tblAlbum_Ontlener are not touched
    ''' here; VerwijderOntleningenByOntlenerID removes them.
    ''' </summary>
    Public Shared Function VerwijderOntlener(ByVal iId As Integer)
        Dim cmd As OleDbCommand
        Dim cnn As OleDbConnection

        Try
            Dim sConnStr As String = ConfigurationSettings.AppSettings("ConnectionString")
            cnn = New OleDbConnection(sConnStr)
            cnn.Open()

            cmd = cnn.CreateCommand()

            Dim sSQL As String = "DELETE FROM tblOntlener WHERE OntlenerID=?"
            Dim pID As New OleDbParameter("@OntlenerID", iId)

            cmd.CommandText = sSQL
            cmd.Parameters.Add(pID)

            cmd.ExecuteNonQuery()
            cnn.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not cnn Is Nothing Then
                cnn.Close()
                cnn.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Eerst worden alle ontleningen van deze ontlener verwijderd; hij kan dan in een volgende stap verwijderd worden.
    ''' </summary>
    Public Shared Function VerwijderOntleningenByOntlenerID(ByVal sOntlenerID As String)
        Dim cmd As OleDbCommand
        Dim cnn As OleDbConnection

        Try
            Dim sConnStr As String = ConfigurationSettings.AppSettings("ConnectionString")
            cnn = New OleDbConnection(sConnStr)
            cnn.Open()

            cmd = cnn.CreateCommand()

            ' Removes every link row for this borrower, whatever albums they point to. A borrower
            ' with no loans deletes nothing.
            Dim sSQL As String = "DELETE FROM tblAlbum_Ontlener WHERE OntlenerID=?"
            Dim pID As New OleDbParameter("@OntlenerID", sOntlenerID)

            cmd.CommandText = sSQL
            ' MsgBox shows the SQL text, still with its ? placeholder, and blocks until the user
            ' closes it. Only after that is the parameter added and the delete run.
            MsgBox(cmd.CommandText)
            cmd.Parameters.Add(pID)

            cmd.ExecuteNonQuery()
            cnn.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not cnn Is Nothing Then
                cnn.Close()
                cnn.Dispose()
            End If
        End Try

    End Function

End Class
