Imports excel = Microsoft.Office.Interop.Excel
Imports System.Globalization.CultureInfo


Public Class frmStatestiek

    Public Sub New()
        MyBase.New()

        'The Windows Form Designer requires this call.
        InitializeComponent()

    End Sub

    Dim moExcelApp As excel.Application

    Private Sub frmStatestiek_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The culture is en-US while Excel is driven, and the program's own again at the end.
        Dim oCultuur As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        ' Excel processes that were running already, such as the user's own, are left alone.
        Dim aExcelVooraf() As Process = Process.GetProcessesByName("EXCEL")
        moExcelApp = New excel.Application
        moExcelApp.Visible = False

        ' create a new workbook
        Dim oBook As excel.Workbook
        Dim i As Integer
        oBook = moExcelApp.Workbooks.Add

        ' Delete extra sheets in the workbook
        i = oBook.Worksheets.Count
        ' Deletes from the last sheet down and recounts each time, until only sheet 1 is left.
        While i > 1
            Dim oWorksheet As excel.Worksheet
            oWorksheet = oBook.Worksheets(i)
            oWorksheet.Delete()
            i = oBook.Worksheets.Count
        End While
        Dim sheet1 As excel.Worksheet
        Dim oRange As excel.Range
        sheet1 = oBook.Worksheets(1)
        sheet1.Name = "Ontleners per gemeente"
        Dim Rij As Integer = 1
        For Each oPers As Mediatheek.Data.clsOntlener In Mediatheek.DataAcces.clsOntlenerDA.GetOntlenersPerGemeente
            oRange = sheet1.Cells(Rij, 1)
            oRange.Value = oPers.Gemeente
            oRange = oRange.Offset(0, 1)
            Rij += 1
        Next
        Dim RijAantal As Integer = 1
        ' The list is fetched again, so both calls must return the same rows in the same order to
        ' keep column B beside its municipality.
        For Each oPers As Mediatheek.Data.clsOntlener In Mediatheek.DataAcces.clsOntlenerDA.GetOntlenersPerGemeente
            oRange = sheet1.Cells(RijAantal, 2)
            oRange.Value = oPers.Id
            RijAantal += 1
        Next
        ' Alerts are off only around SaveAs, so an existing file is overwritten without a prompt.
        moExcelApp.DisplayAlerts = False
        oBook.SaveAs(Application.StartupPath & "\files\OntlenersPerGemeents.xls")
        moExcelApp.DisplayAlerts = True

        'Get the last filled cell in column A
        Dim iLastCell As Integer = 1
        oRange = sheet1.Range("A1")
        ' Stops at the first empty cell in column A. With three rows the loop ends at 4, and the
        ' step below gives 3, so the range is A1:B3.
        While Not oRange.Value Is Nothing
            oRange = oRange.Offset(1, 0)
            iLastCell += 1 'keep a track on the last filled row
        End While
        iLastCell -= 1

        oBook.Charts.Add()

        oBook.ActiveChart.ChartType = excel.XlChartType.xlColumnClustered  'see VBA help for other types

        oBook.ActiveChart.SetSourceData(source:=sheet1.Range("A1:B" & iLastCell), PlotBy:=excel.XlRowCol.xlColumns)

        oBook.ActiveChart.Location(excel.XlChartLocation.xlLocationAsObject, "Ontleners per Gemeente") 'Other possible constants:xlLocationAsNewSheet,xlLocationAutomatic
        ' Then, add some other embellishments to it
        With oBook.ActiveChart
            ' Add a chart title
            .HasTitle = True
            .ChartTitle.Characters.Text = "Aantal ontleners per gemeente"
            ' Add some more information to the chart
            ' Modify the category (x) axis and provide a label
            .Axes(excel.XlAxisType.xlCategory).HasTitle = True
            .Axes(excel.XlAxisType.xlCategory).AxisTitle.Characters.Text = "Gemeente"
            ' Modify the values (y) axis and provide a label
            .Axes(excel.XlAxisType.xlValue).HasTitle = True
            .Axes(excel.XlAxisType.xlValue).AxisTitle.Characters.Text = "aantal"
        End With
        With oBook.ActiveChart
            .HasLegend = False
        End With

        oBook.ActiveChart.HasDataTable = False


        'Export the chart as picture
        Dim sGrafiekPad As String = "\images\OntlenersPerGemeente.gif"
        ' The chart is exported on every load, so the picture shows the current figures.
        oBook.ActiveChart.Export(Application.StartupPath & sGrafiekPad)  'defaults filter = fitGIF
        ' The workbook is closed unsaved, so the saved file holds the data but not the chart.
        oBook.Close(False)

        If Not Me.picGrafiek.Image Is Nothing Then
            Me.picGrafiek.Image.Dispose()
            Me.picGrafiek.Image = Nothing
        End If
        ' FromFile keeps the file locked while the image is shown.
        Me.picGrafiek.Image = Image.FromFile(Application.StartupPath & sGrafiekPad)

        moExcelApp.Workbooks.Close()
        moExcelApp.Quit()

        ' delete excel proces: the one this load started, if Quit did not end it
        For Each oProces As Process In Process.GetProcessesByName("EXCEL")
            If Not Array.Exists(aExcelVooraf, Function(p) p.Id = oProces.Id) Then oProces.Kill()
        Next
        System.Threading.Thread.CurrentThread.CurrentCulture = oCultuur
    End Sub
End Class
