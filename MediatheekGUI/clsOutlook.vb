Imports Microsoft.Office.Interop.Outlook
Imports Mediatheek.Data
Imports Mediatheek.DataAcces

''' <summary>
''' Stuurt via Outlook een herinneringsmail naar de ontlener van een album dat te laat is.
''' </summary>
Public Class clsOutlook

    ''' <summary>
    ''' Zoekt de ontlener en het album op met de id's van de ontlening. DatumUit is de datum van
    ''' de ontlening, DatumIn de datum waarop het album terug moest zijn.
    ''' </summary>
    Public Shared Sub zendMail(ByVal oOntlening As clsOntlening)
        Dim oOntlener As clsOntlener = clsOntlenerDA.GetOntlenersById(oOntlening.OntlenerId)(0)
        Dim oAlbum As clsAlbum = clsAlbumDA.GetAlbumByID(oOntlening.AlbumId)(0)

        Dim oOutlook As New Application
        Dim oMail As MailItem = oOutlook.CreateItem(OlItemType.olMailItem)
        oMail.To = oOntlener.Email
        oMail.Subject = "Herinnering: " & oAlbum.AlbumNaam & " moet terug naar de mediatheek"
        oMail.Body = "Beste " & oOntlener.VoorNaam & " " & oOntlener.AchterNaam & "," & vbCrLf & vbCrLf & _
            "Op " & oOntlening.DatumUit.ToShortDateString & " ontleende u het album " & oAlbum.AlbumNaam & _
            ". Het moest terug zijn op " & oOntlening.DatumIn.ToShortDateString & _
            ". Gelieve het zo snel mogelijk terug te brengen." & vbCrLf & vbCrLf & "De mediatheek"
        oMail.Send()
    End Sub

End Class
