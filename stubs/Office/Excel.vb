' Plain stand-in for Excel (Microsoft.Office.Interop.Excel), which is not on this machine: only the
' members that the statistics screens call. Cells hold values, a saved workbook is its first sheet
' as tab-separated text, and a chart is drawn with System.Drawing.
Imports System.Drawing.Imaging

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlChartType
        xlColumnClustered = 51
    End Enum

    Public Enum XlRowCol
        xlRows = 1
        xlColumns = 2
    End Enum

    Public Enum XlChartLocation
        xlLocationAsNewSheet = 1
        xlLocationAsObject = 2
    End Enum

    Public Enum XlAxisType
        xlCategory = 1
        xlValue = 2
    End Enum

    Public Class Application
        Public Visible As Boolean
        Public DisplayAlerts As Boolean = True
        Public ReadOnly Workbooks As New Workbooks

        ''' <summary>
        ''' The forms end Excel by killing the process named EXCEL, so a copy of sleep under that
        ''' name stands for it, for ten minutes at most.
        ''' </summary>
        Public Sub New()
            Dim sMap As String = Path.Combine(Path.GetTempPath(), "excel-standin")
            Dim sExcel As String = Path.Combine(sMap, "EXCEL")
            If Not File.Exists(sExcel) Then
                Directory.CreateDirectory(sMap)
                File.Copy("/bin/sleep", sExcel)
            End If
            Process.Start(sExcel, "600")
        End Sub

        ''' <summary>
        ''' Empty body, so Excel is not closed here as the real Quit would close it; only killing
        ''' the process named EXCEL ends it.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add() As Workbook
            Return New Workbook
        End Function

        Public Sub Close()
        End Sub
    End Class

    Public Class Workbook
        Public ReadOnly Worksheets As New Sheets
        Public ReadOnly Charts As New Charts(Me)
        Public ActiveChart As Chart

        ''' <summary>
        ''' A new workbook has three sheets.
        ''' </summary>
        Public Sub New()
            For i As Integer = 1 To 3
                Worksheets.Lijst.Add(New Worksheet(Worksheets, "Blad" & i))
            Next
        End Sub

        ''' <summary>
        ''' Writes the first sheet's rows as tab-separated text.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As String)
            File.WriteAllLines(Filename, Worksheets(1).Rijen())
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Lijst As New List(Of Worksheet)

        Public ReadOnly Property Count() As Integer
            Get
                Return Lijst.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Worksheet
            Get
                Return Lijst(Index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly moSheets As Sheets
        Friend ReadOnly Waarden As New Dictionary(Of Point, Object)
        Public Name As String
        Public ReadOnly Cells As Cells

        Friend Sub New(ByVal oSheets As Sheets, ByVal sName As String)
            moSheets = oSheets
            Name = sName
            Cells = New Cells(Me)
        End Sub

        ''' <summary>
        ''' Removes even the last sheet, whereas Excel raises an error rather than leave a workbook
        ''' with no sheets.
        ''' </summary>
        Public Sub Delete()
            moSheets.Lijst.Remove(Me)
        End Sub

        ''' <summary>
        ''' A cell such as "A1", or a block such as "A1:B3".
        ''' </summary>
        Public ReadOnly Property Range(ByVal Cell1 As String) As Range
            Get
                Dim aDelen() As String = Cell1.Split(":"c)
                Dim oVan As Point = Adres(aDelen(0))
                Dim oTot As Point = Adres(aDelen(aDelen.Length - 1))
                Return New Range(Me, oVan.Y, oVan.X, oTot.Y, oTot.X)
            End Get
        End Property

        Private Shared Function Adres(ByVal sAdres As String) As Point
            ' Only a single column letter is read, so "AA1" is misread; Excel accepts multi-letter
            ' columns.
            Return New Point(Asc(sAdres(0)) - Asc("A"c) + 1, CInt(sAdres.Substring(1)))
        End Function

        Friend Function Rijen() As IEnumerable(Of String)
            If Waarden.Count = 0 Then Return New String() {}
            Dim iRijen As Integer = Waarden.Keys.Max(Function(p) p.Y)
            Dim iKolommen As Integer = Waarden.Keys.Max(Function(p) p.X)
            Return Enumerable.Range(1, iRijen).Select(Function(r) String.Join(vbTab, _
                Enumerable.Range(1, iKolommen).Select(Function(k) Convert.ToString(New Range(Me, r, k, r, k).Value))))
        End Function
    End Class

    Public Class Cells
        Private ReadOnly moSheet As Worksheet

        Friend Sub New(ByVal oSheet As Worksheet)
            moSheet = oSheet
        End Sub

        Default Public ReadOnly Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Return New Range(moSheet, RowIndex, ColumnIndex, RowIndex, ColumnIndex)
            End Get
        End Property
    End Class

    Public Class Range
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly Rij, Kolom, LaatsteRij, LaatsteKolom As Integer

        Friend Sub New(ByVal oSheet As Worksheet, ByVal iRij As Integer, ByVal iKolom As Integer, ByVal iLaatsteRij As Integer, ByVal iLaatsteKolom As Integer)
            Sheet = oSheet
            Rij = iRij
            Kolom = iKolom
            LaatsteRij = iLaatsteRij
            LaatsteKolom = iLaatsteKolom
        End Sub

        ''' <summary>
        ''' The value of the first cell; Nothing when it is empty.
        ''' </summary>
        Public Property Value() As Object
            Get
                Dim oWaarde As Object = Nothing
                ' Reading a block gives only its first cell, whereas Excel returns an array of all
                ' its values.
                Sheet.Waarden.TryGetValue(New Point(Kolom, Rij), oWaarde)
                Return oWaarde
            End Get
            Set(ByVal Value As Object)
                ' Only the first cell is written, whereas Excel fills every cell of the range.
                Sheet.Waarden(New Point(Kolom, Rij)) = Value
            End Set
        End Property

        Public Function Offset(ByVal RowOffset As Integer, ByVal ColumnOffset As Integer) As Range
            Return New Range(Sheet, Rij + RowOffset, Kolom + ColumnOffset, LaatsteRij + RowOffset, LaatsteKolom + ColumnOffset)
        End Function
    End Class

    Public Class Charts
        Private ReadOnly moBook As Workbook

        Friend Sub New(ByVal oBook As Workbook)
            moBook = oBook
        End Sub

        Public Function Add() As Chart
            moBook.ActiveChart = New Chart
            Return moBook.ActiveChart
        End Function
    End Class

    Public Class Characters
        Public Text As String
    End Class

    Public Class ChartTitle
        Public ReadOnly Characters As New Characters
    End Class

    Public Class AxisTitle
        Public ReadOnly Characters As New Characters
    End Class

    Public Class Axis
        Public HasTitle As Boolean
        Public ReadOnly AxisTitle As New AxisTitle
        Public MajorUnit As Double
    End Class

    Public Class Chart
        Private moBron As Range
        Private ReadOnly mdicAssen As New Dictionary(Of XlAxisType, Axis)
        Public ChartType As XlChartType
        Public HasTitle As Boolean
        Public ReadOnly ChartTitle As New ChartTitle
        Public HasLegend As Boolean
        Public HasDataTable As Boolean

        ''' <summary>
        ''' By columns: the first column holds the labels and the second the values.
        ''' </summary>
        Public Sub SetSourceData(ByVal Source As Range, ByVal PlotBy As XlRowCol)
            ' PlotBy is ignored and columns are always assumed; Excel plots by rows when given
            ' xlRows.
            moBron = Source
        End Sub

        ''' <summary>
        ''' Both arguments are ignored, so the chart is not moved onto the named sheet as Excel
        ''' would do.
        ''' </summary>
        Public Function Location(ByVal Where As XlChartLocation, ByVal Name As String) As Chart
            Return Me
        End Function

        Public Function Axes(ByVal Type As XlAxisType) As Axis
            If Not mdicAssen.ContainsKey(Type) Then mdicAssen(Type) = New Axis
            Return mdicAssen(Type)
        End Function

        ''' <summary>
        ''' Draws the source rows as bars, with the title above them, and saves a GIF at exactly
        ''' the given path.
        ''' </summary>
        Public Function Export(ByVal Filename As String) As Boolean
            Dim iAantal As Integer = moBron.LaatsteRij - moBron.Rij + 1
            Dim aWaarden(iAantal - 1) As Double
            Dim aLabels(iAantal - 1) As String
            For i As Integer = 0 To iAantal - 1
                aLabels(i) = Convert.ToString(moBron.Offset(i, 0).Value)
                aWaarden(i) = Convert.ToDouble(moBron.Offset(i, 1).Value)
            Next
            Dim dMax As Double = Math.Max(1, aWaarden.DefaultIfEmpty().Max())
            ' Axis titles, MajorUnit, ChartType and the legend settings are not drawn, while
            ' Excel's export shows them.
            Using oBeeld As New Bitmap(480, 320), oTekening As Graphics = Graphics.FromImage(oBeeld), oLetter As New Font(FontFamily.GenericSansSerif, 9)
                oTekening.Clear(Color.White)
                If HasTitle Then oTekening.DrawString(ChartTitle.Characters.Text, oLetter, Brushes.Black, 10, 8)
                Dim fBreedte As Single = 440.0F / iAantal
                For i As Integer = 0 To iAantal - 1
                    Dim fHoogte As Single = CSng(aWaarden(i) / dMax * 220)
                    Dim fX As Single = 20 + i * fBreedte
                    oTekening.FillRectangle(Brushes.SteelBlue, fX + fBreedte * 0.15F, 270 - fHoogte, fBreedte * 0.7F, fHoogte)
                    oTekening.DrawString(aWaarden(i).ToString, oLetter, Brushes.Black, fX + fBreedte * 0.15F, 254 - fHoogte)
                    oTekening.DrawString(aLabels(i), oLetter, Brushes.Black, fX, 276)
                Next
                oBeeld.Save(Filename, ImageFormat.Gif)
            End Using
            Return True
        End Function
    End Class

End Namespace
