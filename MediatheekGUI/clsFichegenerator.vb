' Builds Word reports about albums and locations through Office Interop and saves them. Album
' reports start from the albumwordtemplate.dot document next to the executable.
' TemplateGenererenMeerdereAlbums cuts that content to the clipboard, pastes it once per album and
' adds bookmarks whose names carry a 1-based number. AlbumInfoGenereren then jumps to the
' bookmarks with the same number and types that album's values, so the template must be built
' before any album is filled. Location reports use no bookmarks: LocatieInfoGenereren types each
' block at the current cursor, so repeated calls append blocks in order. All steps share the one
' Word Selection, so the cursor position one method leaves behind is where the next one works.
Imports System.Configuration
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports Mediatheek.Data
Imports Mediatheek.DataAcces

Public Class clsFichegenerator

    ''' <summary>
    ''' Returns the appSettings value under the key "WordRapportTemplate", or Nothing when the key
    ''' is absent.
    ''' </summary>
    Private Shared ReadOnly Property Template() As String
        Get
            Return ConfigurationSettings.AppSettings("WordRapportTemplate")
        End Get

    End Property

    ''' <summary>
    ''' Pastes the template iAantal times and puts bookmarks Albumnaam{i}, Groep{i}, Genre{i},
    ''' Productiehuis{i} and Productiejaar{i} in each copy, plus Locatie{i} when bLocatie is True.
    ''' For example, iAantal 3 gives Albumnaam1 to Albumnaam3. With iAantal 0 the loop never runs
    ''' and the document stays empty after the cut.
    ''' </summary>
    Private Overloads Shared Sub TemplateGenererenMeerdereAlbums(ByVal oDoc As Document, ByVal oWord As Application, ByVal iAantal As Integer, ByVal bLocatie As Boolean, ByVal bOntleenhistoriek As Boolean)
        Dim oSelection As Selection
        oSelection = oWord.Selection
        oSelection.HomeKey(WdUnits.wdStory)
        oSelection.EndKey(WdUnits.wdStory, WdMovementType.wdExtend)
        ' The cut puts the whole template on the clipboard, and every PasteAndFormat below pastes
        ' that content, so nothing else may use the clipboard until the loop ends.
        oSelection.Cut()
        oSelection.WholeStory()
        ' Removes what is left after the cut, so the first paste starts in an empty document.
        oSelection.Delete(WdUnits.wdCharacter, 1)
        oSelection.EndKey(WdUnits.wdStory)
        oSelection = Nothing
        For i As Integer = 1 To iAantal
            oWord.Selection.PasteAndFormat(WdRecoveryType.wdPasteDefault)
            ' After a paste the cursor sits below the pasted content; moving up seven lines and
            ' one cell right is tied to the template's layout and lands in the value cell of the
            ' first row, and each later MoveDown reaches the next row.
            oWord.Selection.MoveUp(WdUnits.wdLine, 7)
            oWord.Selection.MoveRight(WdUnits.wdCell)

            Dim oTable As Table
            Dim oRange, oRange1 As Range
            With oDoc.Bookmarks
                .Add("Albumnaam" & CStr(i), oWord.Selection.Range)
                .DefaultSorting = WdBookmarkSortBy.wdSortByName
                .ShowHidden = False
            End With
            oWord.Selection.MoveDown(WdUnits.wdLine, 1)
            With oDoc.Bookmarks
                .Add("Groep" & CStr(i), oWord.Selection.Range)
                .DefaultSorting = WdBookmarkSortBy.wdSortByName
                .ShowHidden = False
            End With
            oWord.Selection.MoveDown(WdUnits.wdLine, 1)
            With oDoc.Bookmarks
                .Add("Genre" & CStr(i), oWord.Selection.Range)
                .DefaultSorting = WdBookmarkSortBy.wdSortByName
                .ShowHidden = False
            End With
            oWord.Selection.MoveDown(WdUnits.wdLine, 1)
            With oDoc.Bookmarks
                .Add("Productiehuis" & CStr(i), oWord.Selection.Range)
                .DefaultSorting = WdBookmarkSortBy.wdSortByName
                .ShowHidden = False
            End With
            oWord.Selection.MoveDown(WdUnits.wdLine, 1)
            With oDoc.Bookmarks
                .Add("Productiejaar" & CStr(i), oWord.Selection.Range)
                .DefaultSorting = WdBookmarkSortBy.wdSortByName
                .ShowHidden = False
            End With
            ' Takes table i, so it expects each paste to add exactly one table, with copy i
            ' holding the document's i-th table.
            If bLocatie = True Then
                oTable = oDoc.Tables(i)
                oTable.Rows.Add()
                With oDoc.Tables(i)
                    ' Row 6 is written after Rows.Add, so the code expects the pasted table to
                    ' hold five rows before the new one.
                    oRange1 = .Cell(6, 1).Range
                    oRange1.Text = "Locatie"
                    oRange1 = Nothing
                    oRange = .Cell(6, 2).Range
                    ' The Locatie bookmark uses the selection's range, one line below
                    ' Productiejaar, which is the new row's value cell; oRange only supplies the
                    ' Bookmarks collection.
                    oWord.Selection.MoveDown(WdUnits.wdLine, 1)
                    With oRange.Bookmarks
                        .Add("Locatie" & CStr(i), oWord.Selection.Range)
                        .DefaultSorting = WdBookmarkSortBy.wdSortByName
                        .ShowHidden = False
                    End With
                    oRange = Nothing
                End With
            End If

            ' Moves to the end of the document so that the next paste is appended after this copy.
            oWord.Selection.EndKey(WdUnits.wdStory)
        Next

    End Sub

    ''' <summary>
    ''' Fills copy iId of the template by going to each bookmark with that suffix and typing the
    ''' album's value there. It needs TemplateGenererenMeerdereAlbums to have made those bookmarks
    ''' first, including Locatie{iId} when bLoc is True. The loan history is typed wherever the
    ''' cursor is left after the last value.
    ''' </summary>
    Private Shared Sub AlbumInfoGenereren(ByVal oDoc As Document, ByVal oAlbum As clsAlbum, ByVal oWord As Application, ByVal iId As Integer, ByVal bLoc As Boolean, ByVal bOntleenhist As Boolean)
        Dim oSelection As Selection

        oSelection = oWord.Selection
        Dim oOntlener As clsOntlener
        Dim oOntlening As clsOntlening

        oSelection.GoTo(What:=WdGoToItem.wdGoToBookmark _
            , Name:="Albumnaam" & CStr(iId))
        oSelection.TypeText(oAlbum.AlbumNaam)

        oSelection.GoTo(What:=WdGoToItem.wdGoToBookmark _
            , Name:="Groep" & CStr(iId))
        oSelection.TypeText(getGroepNaam(oAlbum))

        oSelection.GoTo(What:=WdGoToItem.wdGoToBookmark _
            , Name:="Genre" & CStr(iId))
        oSelection.TypeText(getGenreNaam(oAlbum))

        oSelection.GoTo(What:=WdGoToItem.wdGoToBookmark _
            , Name:="Productiehuis" & CStr(iId))
        oSelection.TypeText(oAlbum.Productiehuis)

        oSelection.GoTo(What:=WdGoToItem.wdGoToBookmark _
            , Name:="Productiejaar" & CStr(iId))
        oSelection.TypeText(oAlbum.ProductieJaar)

        If bLoc = True Then
            oSelection.GoTo(What:=WdGoToItem.wdGoToBookmark _
                , Name:="Locatie" & CStr(iId))
            oSelection.TypeText(getAlbumLocatie(oAlbum))
        End If
        ' Starts a new paragraph below the last filled value and selects it back to the line
        ' start, so the font changes apply to the heading typed next.
        If bOntleenhist = True Then
                oSelection.MoveDown(WdUnits.wdLine, 1)
                oSelection.TypeParagraph()
                oSelection.HomeKey(WdUnits.wdLine, WdMovementType.wdExtend)
                ' Underlining is toggled here: a line without underline gets single underline, and
                ' any other state is cleared.
                If oSelection.Font.Underline = WdUnderline.wdUnderlineNone Then
                    oSelection.Font.Underline = WdUnderline.wdUnderlineSingle
                Else
                    oSelection.Font.Underline = WdUnderline.wdUnderlineNone
                End If
                oSelection.Font.Size = 13
                oSelection.TypeText("Ontleenhistoriek van " & oAlbum.AlbumNaam)
                oSelection.Font.Name = "Arial"
                oSelection.Font.Size = 12
                oSelection.Font.Underline = WdUnderline.wdUnderlineNone
                ' Queries the loans for this album, shows a fixed sentence when there are none,
                ' and queries the same list again for the loop.
                If clsOntleningDA.GetOntleningByAlbumId(oAlbum.AlbumId).Count = 0 Then
                    oSelection.TypeParagraph()
                    oSelection.TypeParagraph()
                    oSelection.TypeText("Dit album is nog niet ontleend")

                Else

                    For Each oOntlening In clsOntleningDA.GetOntleningByAlbumId(oAlbum.AlbumId)
                        oSelection.TypeParagraph()
                        oSelection.TypeParagraph()
                        ' Takes the first borrower returned for the loan's OntlenerId, so it
                        ' assumes at least one match exists.
                        oOntlener = clsOntlenerDA.GetOntlenersById(oOntlening.OntlenerId).Item(0)
                        oSelection.TypeText("Ontlener: " & oOntlener.VoorNaam & " " & oOntlener.AchterNaam & " ID:" & oOntlener.Id)
                        oSelection.TypeParagraph()
                        oSelection.TypeText("Datum ontlening:" & oOntlening.DatumUit)
                        oSelection.TypeParagraph()
                        oSelection.TypeText("Datum teruggave:" & oOntlening.DatumIn)
                    Next
                End If

        End If
        oSelection = Nothing
    End Sub
    ''' <summary>
    ''' Finds the album's Uitvoeringen and returns the GroepNaam of the group behind the first one.
    ''' When the album has none, it returns "John Doe". Any further Uitvoeringen are ignored.
    ''' </summary>
    Public Shared Function getGroepNaam(ByVal oAlbum As clsAlbum) As String
        Dim arlGroepen As ArrayList = clsGroepDA.GetGroepen
        Dim arlUitvoeringen As ArrayList = clsUitvoeringDA.GetUitvoeringenByAlbumID(oAlbum.AlbumId)
        If arlUitvoeringen.Count = 0 Then
            Return "John Doe"
        End If
        Dim Uitvoering As clsUitvoering = arlUitvoeringen.Item(0)
        Dim Groep As clsGroep = clsGroepDA.GetGroepByID(Uitvoering.GroepID).Item(0)
            Return Groep.GroepNaam
    End Function
    ''' <summary>
    ''' Looks up the genre by the album's GenreId and returns the name of the first match.
    ''' </summary>
    Private Shared Function getGenreNaam(ByVal oAlbum As clsAlbum) As String
        Dim Genre As clsGenre = clsGenreDA.GetGenreByID(oAlbum.GenreId).Item(0)
        Return Genre.GenreNaam
    End Function
    ''' <summary>
    ''' Looks up the album's location by LocatieId and returns the first match's ToString text.
    ''' </summary>
    Private Shared Function getAlbumLocatie(ByVal oAlbum As clsAlbum) As String
        Dim Locatie As clsLocatie = clsLocatieDA.GetLocatieByID(oAlbum.LocatieId).Item(0)
        Return Locatie.ToString()
    End Function
    ''' <summary>
    ''' Types one location block at the cursor: an underlined heading "Locatie ID:", then lines of
    ''' the form "label:    value" where only the label is underlined. With bAlbumsPerLocatie it
    ''' also lists the albums stored there. Each call leaves the cursor after its block, so the list
    ''' overload can call it once per location.
    ''' </summary>
    Private Shared Sub LocatieInfoGenereren(ByVal oDoc As Document, ByVal oLocatie As clsLocatie, ByVal oWord As Application, ByVal bAlbumsPerLocatie As Boolean)
        Dim oSelection As Selection
        oSelection = oWord.Selection
        oSelection.MoveDown(WdUnits.wdLine, 1)
        oSelection.TypeParagraph()
        oSelection.HomeKey(WdUnits.wdLine, WdMovementType.wdExtend)
        If oSelection.Font.Underline = WdUnderline.wdUnderlineNone Then
            oSelection.Font.Underline = WdUnderline.wdUnderlineSingle
        Else
            oSelection.Font.Underline = WdUnderline.wdUnderlineNone
        End If
        ' Only the heading is size 14; the size is reset to 12 before the detail lines.
        oSelection.Font.Size = 14
        oSelection.TypeText("Locatie ID:" & oLocatie.Id)
        oSelection.Font.Name = "Arial"
        oSelection.Font.Size = 12
        oSelection.Font.Underline = WdUnderline.wdUnderlineNone
        oSelection.TypeParagraph()
        oSelection.TypeParagraph()
        oSelection.Font.Underline = WdUnderline.wdUnderlineSingle
        oSelection.TypeText("Rek:")
        oSelection.Font.Underline = WdUnderline.wdUnderlineNone
        oSelection.TypeText("    " & oLocatie.Rek)
        oSelection.TypeParagraph()
        oSelection.Font.Underline = WdUnderline.wdUnderlineSingle
        oSelection.TypeText("Vak:")
        oSelection.Font.Underline = WdUnderline.wdUnderlineNone
        oSelection.TypeText("    " & oLocatie.Vak)
        oSelection.TypeParagraph()
        oSelection.Font.Underline = WdUnderline.wdUnderlineSingle
        oSelection.TypeText("Schap:")
        oSelection.Font.Underline = WdUnderline.wdUnderlineNone
        oSelection.TypeText("    " & oLocatie.Schap)
        oSelection.TypeParagraph()
        oSelection.Font.Underline = WdUnderline.wdUnderlineSingle
        oSelection.TypeText("Soort:")
        oSelection.Font.Underline = WdUnderline.wdUnderlineNone
        oSelection.TypeText("    " & oLocatie.Soort)
        oSelection.TypeParagraph()
        oSelection.Font.Underline = WdUnderline.wdUnderlineSingle
        oSelection.TypeText("Aantal albums:")
        oSelection.Font.Underline = WdUnderline.wdUnderlineNone
        ' Album count from the database against capacity: for example, 3 stored albums and
        ' MaxAantal 50 gives "    3 / 50".
        oSelection.TypeText("    " & CStr(clsAlbumDA.GetAlbumsByLocatieID(oLocatie.Id).Count) & " / " & oLocatie.MaxAantal)
        oSelection.TypeParagraph()
        oSelection.TypeParagraph()
        If bAlbumsPerLocatie = True Then

            oSelection.Font.Size = 11
            Dim oAlb As clsAlbum


            ' The albums for this location are queried here for the empty check and queried again
            ' for the loop.
            If (clsAlbumDA.GetAlbumsByLocatieID(oLocatie.Id).Count = 0) Then
                oSelection.TypeText("Geen albums op deze locatie")
                oSelection.TypeParagraph()
                oSelection.TypeParagraph()
            Else
                For Each oAlb In clsAlbumDA.GetAlbumsByLocatieID(oLocatie.Id)
                    ' Each album line reads "group - album ( Productiehuis ProductieJaar )", and
                    ' the group comes from getGroepNaam, so an album without Uitvoering shows
                    ' "John Doe".
                    oSelection.TypeText(getGroepNaam(oAlb) & " - " & oAlb.AlbumNaam & " ( " & oAlb.Productiehuis & " " & oAlb.ProductieJaar & " )")
                    oSelection.TypeParagraph()
                    oSelection.TypeParagraph()
                Next
            End If
        End If
        oSelection = Nothing

    End Sub
    ''' <summary>
    ''' Opens the album template in a new visible Word instance, builds and fills one copy as number
    ''' 1, then saves. The dialog is only used to hold the file name, which is AlbumNaam followed by
    ''' ProductieJaar and ".doc". Any exception from Word or data access is shown in a message box
    ''' with the full exception text.
    ''' </summary>
    Public Shared Sub AlbumRapport(ByVal oAlbum As clsAlbum, ByVal bLocatie As Boolean, ByVal bOntleenhistoriek As Boolean, ByVal sfd As SaveFileDialog)
        Try


            Dim oDoc As Document
            Dim oWord As Application = New Application
            oWord.Visible = True
            oDoc = oWord.Documents.Add(System.Windows.Forms.Application.StartupPath & "\albumwordtemplate.dot")
            sfd.FileName = oAlbum.AlbumNaam & oAlbum.ProductieJaar & ".doc"

            TemplateGenererenMeerdereAlbums(oDoc, oWord, 1, bLocatie, bOntleenhistoriek)
            AlbumInfoGenereren(oDoc, oAlbum, oWord, 1, bLocatie, bOntleenhistoriek)
            ' Selects the whole document, applies Arial and turns off bold everywhere, then moves
            ' down so the selection no longer covers everything.
            oWord.Selection.WholeStory()
            oWord.Selection.Font.Name = "Arial"
            oWord.Selection.Font.Bold = "0"
            oWord.Selection.MoveDown(WdUnits.wdLine, 1)
            Dim sExtra As String
            ' Chooses the file name prefix from the flags: both flags give
            ' "locatie_ontleenhistoriek_", and a single flag gives "locatie_" or
            ' "ontleenhistoriek_".
            If bLocatie = True And bOntleenhistoriek = True Then

                sExtra = "locatie_ontleenhistoriek_"
            ElseIf bLocatie = True Then
                sExtra = "locatie_"

            ElseIf bOntleenhistoriek = True Then
                sExtra = "ontleenhistoriek_"

            End If

            Dim sFileName As String = sfd.FileName
            Dim strPath As String = sExtra & sFileName

            oDoc.SaveAs(strPath)

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Fout bij maken album rapport van " & oAlbum.AlbumNaam & " " & oAlbum.ProductieJaar)
        End Try
    End Sub


    ''' <summary>
    ''' Builds one template copy for each album in the list, then fills them in list order. iTeller
    ''' follows the same 1-based numbering as the bookmarks, so the n-th album lands in copy n. The
    ''' file name is always "albumlijst.doc" with the same prefix rules as the single-album report.
    ''' </summary>
    Public Shared Sub AlbumRapport(ByVal arlAlbums As ArrayList, ByVal bLocatie As Boolean, ByVal bOntleenhistoriek As Boolean, ByVal sfd As SaveFileDialog)
        Try
            Dim iTeller As Integer = 1
            Dim iTotAantal As Integer = arlAlbums.Count
            Dim oDoc As Document
            Dim oWord As Application = New Application
            oWord.Visible = True
            oDoc = oWord.Documents.Add(System.Windows.Forms.Application.StartupPath & "\albumwordtemplate.dot")
            sfd.FileName = "albumlijst.doc"
            TemplateGenererenMeerdereAlbums(oDoc, oWord, iTotAantal, bLocatie, bOntleenhistoriek)
            For Each oAlbum As clsAlbum In arlAlbums
                AlbumInfoGenereren(oDoc, oAlbum, oWord, iTeller, bLocatie, bOntleenhistoriek)
                iTeller = iTeller + 1
            Next
            oWord.Selection.WholeStory()
            oWord.Selection.Font.Name = "Arial"
            oWord.Selection.Font.Bold = "0"
            oWord.Selection.MoveDown(WdUnits.wdLine, 1)
            Dim sExtra As String
            If bLocatie = True And bOntleenhistoriek = True Then

                sExtra = "locatie_ontleenhistoriek_"
            ElseIf bLocatie = True Then
                sExtra = "locatie_"

            ElseIf bOntleenhistoriek = True Then
                sExtra = "ontleenhistoriek_"

            End If
            Dim sFileName As String = sfd.FileName
            Dim strPath As String = sExtra & sFileName
            oDoc.SaveAs(strPath)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Fout bij maken van albumrapport voor alle albums")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the location template in a visible Word instance, types one block and saves it as
    ''' "Locatie_ID_" plus the Id, with "_albums" appended when albums are listed; for example, Id 7
    ''' gives "Locatie_ID_7_albums". There is no Try here, so exceptions reach the caller.
    ''' </summary>
    Public Shared Sub LocatieRapport(ByVal oLocatie As clsLocatie, ByVal bAlbumsPerLocatie As Boolean)
        Dim oDoc As Document
        Dim oWord As Application = New Application
        oWord.Visible = True
        oDoc = oWord.Documents.Add(System.Windows.Forms.Application.StartupPath & "\locatiewordtemplate.dot")
        LocatieInfoGenereren(oDoc, oLocatie, oWord, bAlbumsPerLocatie)

        oWord.Selection.WholeStory()
        oWord.Selection.Font.Name = "Arial"
        oWord.Selection.Font.Bold = "0"
        oWord.Selection.MoveDown(WdUnits.wdLine, 1)
        If bAlbumsPerLocatie = True Then
            oDoc.SaveAs("Locatie_ID_" & oLocatie.Id & "_albums")
        Else
            oDoc.SaveAs("Locatie_ID_" & oLocatie.Id)
        End If
    End Sub

    ''' <summary>
    ''' Appends one block per location in list order, because each LocatieInfoGenereren call
    ''' continues at the cursor the previous call left, then saves under a fixed name chosen by
    ''' bAlbumsPerLocatie.
    ''' </summary>
    Public Shared Sub LocatieRapport(ByVal arlLocaties As ArrayList, ByVal bAlbumsPerLocatie As Boolean)
        Dim iTeller As Integer = 1
        Dim iTotAantal As Integer = arlLocaties.Count
        Dim oDoc As Document
        Dim oWord As Application = New Application
        oWord.Visible = True
        oDoc = oWord.Documents.Add(System.Windows.Forms.Application.StartupPath & "\locatiewordtemplate.dot")
        For Each oLocatie As clsLocatie In arlLocaties
            LocatieInfoGenereren(oDoc, oLocatie, oWord, bAlbumsPerLocatie)
        Next

        oWord.Selection.WholeStory()
        oWord.Selection.Font.Name = "Arial"
        oWord.Selection.Font.Bold = "0"
        oWord.Selection.MoveDown(WdUnits.wdLine, 1)
        If bAlbumsPerLocatie = True Then
            oDoc.SaveAs("alle_locaties_met_albums")
        Else
            oDoc.SaveAs("alle_locaties")
        End If
    End Sub

End Class
