' Plain stand-in for Word (Microsoft.Office.Interop.Word), which is not on this machine: only the
' members that clsFichegenerator calls. A document is a list of lines with a current line; a
' template is read as plain text lines and a saved document is written as a text file.
Namespace Microsoft.Office.Interop.Word

    Public Enum WdUnits
        wdCharacter = 1
        wdLine = 5
        wdStory = 6
        wdCell = 12
    End Enum

    Public Enum WdMovementType
        wdMove = 0
        wdExtend = 1
    End Enum

    Public Enum WdRecoveryType
        wdPasteDefault = 0
    End Enum

    Public Enum WdBookmarkSortBy
        wdSortByName = 0
        wdSortByLocation = 1
    End Enum

    Public Enum WdGoToItem
        wdGoToBookmark = -1
    End Enum

    Public Enum WdUnderline
        wdUnderlineNone = 0
        wdUnderlineSingle = 1
    End Enum

    ''' <summary>
    ''' One line of a document. Bookmarks, tables and the selection hold lines, not positions, so
    ''' they follow their line when lines are inserted above it.
    ''' </summary>
    Public Class Regel
        Public Text As String

        Public Sub New(ByVal sText As String)
            Text = sText
        End Sub
    End Class

    Public Class Application
        Public Visible As Boolean
        Public ReadOnly Documents As New Documents(Me)
        Public Selection As Selection
    End Class

    Public Class Documents
        Private ReadOnly moWord As Application

        Friend Sub New(ByVal oWord As Application)
            moWord = oWord
        End Sub

        ''' <summary>
        ''' Backslashes in the template's path are read as /.
        ''' </summary>
        Public Function Add(ByVal Template As String) As Document
            Dim oDoc As New Document
            For Each sRegel As String In File.ReadAllLines(Template.Replace("\", "/"))
                oDoc.Regels.Add(New Regel(sRegel))
            Next
            If oDoc.Regels.Count = 0 Then oDoc.Regels.Add(New Regel(""))
            moWord.Selection = New Selection(oDoc)
            Return oDoc
        End Function
    End Class

    Public Class Document
        Public ReadOnly Regels As New List(Of Regel)
        Public ReadOnly Bookmarks As New Bookmarks
        Friend ReadOnly Tabellen As New List(Of Table)

        Public ReadOnly Property Tables(ByVal Index As Integer) As Table
            Get
                Return Tabellen(Index - 1)
            End Get
        End Property

        Public Sub SaveAs(ByVal FileName As String)
            File.WriteAllLines(FileName, Regels.Select(Function(r) r.Text))
        End Sub
    End Class

    Public Class Bookmarks
        Private ReadOnly mdicRegels As New Dictionary(Of String, Regel)
        Public DefaultSorting As WdBookmarkSortBy
        Public ShowHidden As Boolean

        Public Sub Add(ByVal Name As String, ByVal Range As Range)
            mdicRegels(Name) = Range.Regel
        End Sub

        Default Public ReadOnly Property Item(ByVal Name As String) As Regel
            Get
                Return mdicRegels(Name)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A line, or one cell of a table row. Column 1 of a row is its label with a tab after it.
    ''' </summary>
    Public Class Range
        Public ReadOnly Regel As Regel
        Public ReadOnly Bookmarks As Bookmarks
        Private ReadOnly miKolom As Integer

        Friend Sub New(ByVal oDoc As Document, ByVal oRegel As Regel, Optional ByVal iKolom As Integer = 0)
            Regel = oRegel
            Bookmarks = oDoc.Bookmarks
            miKolom = iKolom
        End Sub

        Public Property Text() As String
            Get
                Return Regel.Text
            End Get
            Set(ByVal Value As String)
                Regel.Text = If(miKolom = 1, Value & vbTab, Value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The lines of one paste.
    ''' </summary>
    Public Class Table
        Private ReadOnly moDoc As Document
        Private ReadOnly moEerste As Regel
        Public ReadOnly Rows As Rows

        Friend Sub New(ByVal oDoc As Document, ByVal oEerste As Regel)
            moDoc = oDoc
            moEerste = oEerste
            Rows = New Rows(Me)
        End Sub

        Friend Function Rij(ByVal iRij As Integer) As Integer
            Return moDoc.Regels.IndexOf(moEerste) + iRij - 1
        End Function

        Friend Sub RijToevoegen()
            moDoc.Regels.Insert(Rij(6), New Regel(""))
        End Sub

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Return New Cell(New Range(moDoc, moDoc.Regels(Rij(Row)), Column))
        End Function
    End Class

    Public Class Rows
        Private ReadOnly moTable As Table

        Friend Sub New(ByVal oTable As Table)
            moTable = oTable
        End Sub

        ''' <summary>
        ''' The template's table has five rows: the new row goes after the fifth.
        ''' </summary>
        Public Sub Add()
            moTable.RijToevoegen()
        End Sub
    End Class

    Public Class Cell
        Public ReadOnly Range As Range

        Friend Sub New(ByVal oRange As Range)
            Range = oRange
        End Sub
    End Class

    Public Class Font
        Public Underline As WdUnderline
        Public Size As Single
        Public Name As String
        Public Bold As Integer
    End Class

    Public Class Selection
        Private ReadOnly moDoc As Document
        Private moHuidig As Regel
        Private mbAlles As Boolean
        Private mlstKlembord As New List(Of String)
        Public ReadOnly Font As New Font

        Friend Sub New(ByVal oDoc As Document)
            moDoc = oDoc
            moHuidig = oDoc.Regels(0)
        End Sub

        Private Property Index() As Integer
            Get
                Return moDoc.Regels.IndexOf(moHuidig)
            End Get
            Set(ByVal Value As Integer)
                Do While Value >= moDoc.Regels.Count
                    moDoc.Regels.Add(New Regel(""))
                Loop
                moHuidig = moDoc.Regels(Math.Max(0, Value))
                mbAlles = False
            End Set
        End Property

        Public ReadOnly Property Range() As Range
            Get
                Return New Range(moDoc, moHuidig)
            End Get
        End Property

        Public Sub HomeKey(ByVal Unit As WdUnits, Optional ByVal Extend As WdMovementType = WdMovementType.wdMove)
            If Unit = WdUnits.wdStory Then
                Index = 0
                mbAlles = Extend = WdMovementType.wdExtend
            End If
        End Sub

        Public Sub EndKey(ByVal Unit As WdUnits, Optional ByVal Extend As WdMovementType = WdMovementType.wdMove)
            If Unit = WdUnits.wdStory Then
                Index = moDoc.Regels.Count - 1
                mbAlles = Extend = WdMovementType.wdExtend
            End If
        End Sub

        Public Sub WholeStory()
            mbAlles = True
        End Sub

        Private Sub Leegmaken()
            moDoc.Regels.Clear()
            moDoc.Regels.Add(New Regel(""))
            Index = 0
        End Sub

        Public Sub Cut()
            If mbAlles Then
                mlstKlembord = moDoc.Regels.Select(Function(r) r.Text).ToList()
                Leegmaken()
            End If
        End Sub

        Public Sub Delete(ByVal Unit As WdUnits, ByVal Count As Integer)
            If mbAlles Then Leegmaken()
        End Sub

        ''' <summary>
        ''' The clipboard's lines go in above the current line, and become one table.
        ''' </summary>
        Public Sub PasteAndFormat(ByVal Type As WdRecoveryType)
            Dim iIndex As Integer = Index
            Dim lstNieuw As List(Of Regel) = mlstKlembord.Select(Function(s) New Regel(s)).ToList()
            moDoc.Regels.InsertRange(iIndex, lstNieuw)
            If lstNieuw.Count > 0 Then moDoc.Tabellen.Add(New Table(moDoc, lstNieuw(0)))
        End Sub

        Public Sub MoveUp(ByVal Unit As WdUnits, ByVal Count As Integer)
            Index = Index - Count
        End Sub

        Public Sub MoveDown(ByVal Unit As WdUnits, ByVal Count As Integer)
            Index = Index + Count
        End Sub

        ''' <summary>
        ''' The cells of a row share its line, so moving to the next cell stays on it.
        ''' </summary>
        Public Sub MoveRight(ByVal Unit As WdUnits)
        End Sub

        Public Sub [GoTo](ByVal What As WdGoToItem, ByVal Name As String)
            moHuidig = moDoc.Bookmarks(Name)
        End Sub

        Public Sub TypeText(ByVal Text As String)
            moHuidig.Text &= Text
        End Sub

        Public Sub TypeParagraph()
            Dim oNieuw As New Regel("")
            moDoc.Regels.Insert(Index + 1, oNieuw)
            moHuidig = oNieuw
        End Sub
    End Class

End Namespace
