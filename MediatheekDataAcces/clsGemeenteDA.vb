' Turns rows of tblGemeente into lists of clsGemeente objects, each built from the Gemeente and
' Postcode columns. Both methods query through clsDatabase.GetDT, which has closed its connection
' before the rows are read here. Both rethrow any error unchanged.
Imports System.Data.OleDb

Imports System.Collections

Imports Mediatheek
Imports Mediatheek.Data

Public Class clsGemeenteDA

    Public Shared Function GetGemeentes() As ArrayList
        Try
            'SQL command bepalen
            Dim sSQL As String = "SELECT * FROM tblGemeente ORDER BY Gemeente"

            'Lees-sessie opstarten
            Dim oDT As DataTable = Mediatheek.DataAcces.clsDatabase.GetDT(sSQL)

            'vul-lijst nieuwe lijst maken
            Dim alResultaten As ArrayList = New ArrayList

            Dim oGemeente As Mediatheek.Data.clsGemeente
            Dim sGemeente As String
            Dim sPostcode As String

            'resultaten selecteren en vullen
            Dim oRow As DataRow
            ' One object is made per row in ORDER BY order, so the list is sorted by municipality
            ' name; an empty table gives an empty list.
            For Each oRow In oDT.Rows
                ' Convert.ToString turns a DBNull column into an empty string rather than
                ' throwing.
                sGemeente = Convert.ToString(oRow("Gemeente"))
                sPostcode = Convert.ToString(oRow("Postcode"))

                'object klasse maken
                oGemeente = New Mediatheek.Data.clsGemeente(sGemeente, sPostcode)

                'vul de arraylist
                alResultaten.Add(oGemeente)
            Next

            Return alResultaten
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns a list rather than one postcode because several rows can share a municipality name;
    ''' no match gives an empty list.
    ''' </summary>
    Public Shared Function GetPostcode2(ByVal sGekozenGemeente As String) As ArrayList
        Try
            'SQL command bepalen
            Dim sSQL As String
            sSQL = "SELECT * FROM tblGemeente WHERE Gemeente=?"

            'Lees-sessie opstarten
            Dim oDT As DataTable = Mediatheek.DataAcces.clsDatabase.GetDT(sSQL, New OleDbParameter("@Gemeente", sGekozenGemeente))

            'vul-lijst nieuwe lijst maken en bijbehorend object maken
            Dim alResultaten As ArrayList = New ArrayList

            Dim oGemeente As Mediatheek.Data.clsGemeente
            Dim sGemeente As String
            Dim sPostcode As String

            'resultaten selecteren en vullen
            Dim oRow As DataRow
            For Each oRow In oDT.Rows
                sGemeente = Convert.ToString(oRow("Gemeente"))
                sPostcode = Convert.ToString(oRow("Postcode"))

                'object klasse maken
                oGemeente = New Mediatheek.Data.clsGemeente(sGemeente, sPostcode)

                'vul de arraylist
                alResultaten.Add(oGemeente)
            Next

            Return alResultaten
        Catch ex As Exception
            Throw
        End Try

    End Function

End Class
