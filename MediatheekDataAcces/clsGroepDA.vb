' Maps rows of tblGroep to clsGroep objects and adds new groups. Reads go through
' ClsDatabase.GetDT, and the id lookup goes through clsDatabase.ExecuteScalar. Readers build an
' ArrayList of clsGroep from the GroepID, GroepNaam and AantalLeden columns, each converted to a
' string. VoegGroepToe first calls getVolgendGroepId to number the new row and writes that number
' back into the passed group. It then inserts the row on its own OleDb connection built from the
' ConnectionString app setting.
Imports Mediatheek.Data
Imports System.Data.OleDb
Public Class clsGroepDA

    Private Sub New()
        ' niet te instantiëren: dit is een 'Shared Class'
    End Sub

    ''' <summary>
    ''' Returns one clsGroep per row of tblGroep, in the order the table yields them; an empty table
    ''' gives an empty list.
    ''' </summary>
    Public Shared Function GetGroepen() As ArrayList
        Try
            Dim sSql As String

            sSql = "SELECT * FROM tblGroep"
            Dim oTableGroepen As DataTable

            oTableGroepen = ClsDatabase.GetDT(sSql)
            Dim Groepen As New ArrayList
            For Each oRow As DataRow In oTableGroepen.Rows
                Dim sGroepID, sGroepNaam, sGroepLeden As String

                ' Convert.ToString turns a NULL column (DBNull) into an empty string, so clsGroep
                ' always receives strings, even for AantalLeden.
                sGroepID = Convert.ToString(oRow("GroepID"))
                sGroepNaam = Convert.ToString(oRow("GroepNaam"))
                sGroepLeden = Convert.ToString(oRow("AantalLeden"))


                Dim oGroep As New clsGroep(sGroepID, sGroepNaam, sGroepLeden)
                Groepen.Add(oGroep)

            Next

            Return Groepen

        Catch ex As Exception
            Throw
        End Try

    End Function

#Region "Return volgend groep_id"
    ''' <summary>
    ''' The next id is the highest GroepId plus one. An empty table gives 1; a failing query throws.
    ''' </summary>
    Public Shared Function getVolgendGroepId() As Integer
        Try
            Dim iGroepID As Integer
            Dim sScalar As String
            sScalar = "SELECT MAX(GroepId) FROM tblGroep"
            Try

                ' For example, if MAX returns 7 the conversion yields 7 and the method returns 8.
                iGroepID = Convert.ToInt32(clsDatabase.ExecuteScalar(sScalar))

            Catch ex As InvalidCastException
                iGroepID = 0
            End Try

            Return iGroepID + 1

        Finally

        End Try

    End Function
#End Region

    ''' <summary>
    ''' Returns a list rather than a single group: it is empty when no row has that id and holds one
    ''' entry per matching row otherwise.
    ''' </summary>
    Public Shared Function GetGroepByID(ByVal sGroepID As String) As ArrayList
        Try

            Dim sSql As String
            sSql = "SELECT * FROM tblGroep " & _
            "WHERE GroepID=?"

            Dim oTableGroep As DataTable

            oTableGroep = ClsDatabase.GetDT(sSql, New OleDbParameter("@GroepID", sGroepID))
            Dim Groep As New ArrayList
            For Each oRow As DataRow In oTableGroep.Rows
                Dim sGroepNaam, sGroepLeden As String


                sGroepID = Convert.ToString(oRow("GroepID"))
                sGroepNaam = Convert.ToString(oRow("GroepNaam"))
                sGroepLeden = Convert.ToString(oRow("AantalLeden"))

                Dim oGroep As New clsGroep(sGroepID, sGroepNaam, sGroepLeden)
                Groep.Add(oGroep)
            Next

            Return Groep

        Catch ex As Exception
            ' Shows a message box and then rethrows, so the caller still receives the exception.
            MsgBox("fout bij album opzoeken op id")
            Throw
        End Try
    End Function

    
#Region "Toevoegen"
    Public Shared Sub VoegGroepToe(ByVal oGroep As clsGroep)
        Dim sConnectionString As String = _
                System.Configuration.ConfigurationSettings.AppSettings("ConnectionString")
        Dim oConnection As New OleDbConnection(sConnectionString)
        oConnection.Open()
        Dim oCommand As OleDbCommand = oConnection.CreateCommand
        ' The new id is written into the caller's object before the insert runs, so the object
        ' keeps it even if ExecuteNonQuery fails.
        oGroep.GroepID = getVolgendGroepId()
        Dim sInsert As String = _
            "INSERT INTO tblGroep" & _
            "(GroepId,GroepNaam,AantalLeden)" & _
            "VALUES(?,?,?)"

        Dim oIdParam As New OleDbParameter("@GroepId", oGroep.GroepID)
        Dim oGroepNaamParam As New OleDbParameter("@GroepNaam", oGroep.GroepNaam)
        Dim oAantalLedenParam As New OleDbParameter("@AantalLeden", oGroep.AantalLeden)

        oCommand.CommandText = sInsert
        ' OleDb fills ? placeholders in the order the parameters are added, not by name, so these
        ' three Adds must match the column list order.
        oCommand.Parameters.Add(oIdParam)
        oCommand.Parameters.Add(oGroepNaamParam)
        oCommand.Parameters.Add(oAantalLedenParam)

        Try
            oCommand.ExecuteNonQuery()
        Finally
            ' Closing in Finally releases the connection whether or not the insert throws.
            oConnection.Close()
        End Try

    End Sub
#End Region
End Class
