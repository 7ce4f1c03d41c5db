Imports System.Drawing.Printing
Imports GarviLin.BLL.Business

''' <summary>
''' Preview and printing of every report of the program. A report is the layout stored under its name
''' (ReportView_BLL.LoadReportNote) bound to the caller's rows, with the titles filled as TaoBaoCaoMau does;
''' the 11-argument form prints up to three reports one after the other. printNow prints without the preview.
''' </summary>
Public Class frmReportView
    ''' <summary>Name and rows of a report that the caller built itself (ShowDialog(C1Report)).</summary>
    Public mReportName As String = ""
    Public mdtData As Object
    ''' <summary>The reports shown, in print order.</summary>
    Friend ReadOnly Reports As New List(Of C1.C1Report.C1Report)
    Private mPages As List(Of C1.C1Report.ReportPage)
    Private mPrinted As Integer
    Private mPrinting As Boolean

    ''' <summary>True when a layout is stored under ReportName.</summary>
    Public Function CheckExist_BaoCao(ByVal ReportName As String) As Boolean
        Return New ReportView_BLL().LoadReportNote(ReportName) <> ""
    End Function

    Public Overloads Sub ShowDialog(ByVal ReportName As String, ByVal Data As Object, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String,
                                    ByVal Tieu_de3 As String, ByVal Tieu_de4 As String, Optional ByVal InNgay As Boolean = False)
        ShowDialog(ReportName, Data, "", Nothing, "", Nothing, Tieu_de1, Tieu_de2, Tieu_de3, Tieu_de4, InNgay)
    End Sub

    ''' <summary>A report and two more printed after it (a name "" or rows Nothing leaves one out).</summary>
    Public Overloads Sub ShowDialog(ByVal ReportName1 As String, ByVal Data1 As Object, ByVal ReportName2 As String, ByVal Data2 As Object,
                                    ByVal ReportName3 As String, ByVal Data3 As Object, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String,
                                    ByVal Tieu_de3 As String, ByVal Tieu_de4 As String, ByVal InNgay As Boolean)
        Try
            Reports.Clear()
            Dim names() As String = {ReportName1, ReportName2, ReportName3}
            Dim data() As Object = {Data1, Data2, Data3}
            For i As Integer = 0 To 2
                If i > 0 AndAlso (names(i) = "" OrElse data(i) Is Nothing) Then Continue For
                If Not CheckExist_BaoCao(names(i)) Then
                    Thongbao("Chưa có mẫu báo cáo """ & names(i) & """.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
                Dim c1r As New C1.C1Report.C1Report
                TaoBaoCaoMau(c1r, names(i), AsView(data(i)), Tieu_de1, Tieu_de2, Tieu_de3, Tieu_de4)
                Reports.Add(c1r)
            Next
            ShowReports(InNgay)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Shows a report the caller loaded and bound (mdlBaoCaoTongHop builders).</summary>
    Public Overloads Sub ShowDialog(ByVal c1r As C1.C1Report.C1Report)
        Try
            Reports.Clear()
            If c1r.DataSource.Recordset Is Nothing AndAlso mdtData IsNot Nothing Then c1r.DataSource.Recordset = AsView(mdtData)
            If c1r.ReportName = "" Then c1r.ReportName = mReportName
            Reports.Add(c1r)
            ShowReports(False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Shared Function AsView(ByVal data As Object) As DataView
        If TypeOf data Is DataTable Then Return CType(data, DataTable).DefaultView
        Return CType(data, DataView)
    End Function

    Private Sub ShowReports(ByVal InNgay As Boolean)
        mPages = New List(Of C1.C1Report.ReportPage)
        For Each c1r As C1.C1Report.C1Report In Reports
            c1r.Render()
            mPages.AddRange(c1r.Pages)
        Next
        If InNgay Then
            Print(New PrinterSettings)
        Else
            ppvReport.Document = NewDocument()
            ShowPage(0)
            MyBase.ShowDialog()
        End If
    End Sub

    ''' <summary>The rendered pages of all reports shown.</summary>
    Friend ReadOnly Property Pages As List(Of C1.C1Report.ReportPage)
        Get
            Return mPages
        End Get
    End Property

    Private Function NewDocument() As PrintDocument
        Dim doc As New PrintDocument
        doc.DocumentName = If(Reports.Count > 0, Reports(0).ReportName, "")
        doc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        ' Mono previews each page on a page of its PaperSize alone, all shown at the first one's size: the preview's
        ' paper is turned when all pages are landscape, else a landscape page is turned on the portrait paper.
        doc.DefaultPageSettings.Landscape = mPages.Count > 0 AndAlso mPages.TrueForAll(Function(p) p.Landscape)
        AddHandler doc.BeginPrint, Sub() mPrinted = 0
        AddHandler doc.QueryPageSettings, Sub(s As Object, e As QueryPageSettingsEventArgs)
                                              Dim ps As PaperSize = e.PageSettings.PaperSize
                                              If e.PageSettings.Landscape Then e.PageSettings.PaperSize = New PaperSize(ps.PaperName, ps.Height, ps.Width)
                                          End Sub
        AddHandler doc.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                      If mPrinted < mPages.Count Then
                                          Dim page As C1.C1Report.ReportPage = mPages(mPrinted)
                                          C1.C1Report.C1Report.DrawPage(e.Graphics, page, page.Landscape AndAlso Not e.PageSettings.Landscape, mPrinting)
                                      End If
                                      mPrinted += 1
                                      e.HasMorePages = mPrinted < mPages.Count
                                  End Sub
        Return doc
    End Function

    ''' <summary>Prints all pages on the printer of settings (the default printer when none is named).</summary>
    Friend Sub Print(ByVal settings As PrinterSettings)
        Dim doc As PrintDocument = NewDocument()
        doc.PrinterSettings = settings
        ' A landscape job comes out of cups-pdf turned or cut page by page: the paper stays portrait, landscape pages turned.
        doc.DefaultPageSettings.Landscape = False
        mPrinting = True
        Try
            doc.Print()
        Finally
            mPrinting = False
        End Try
    End Sub

    Private Sub ShowPage(ByVal i As Integer)
        Dim n As Integer = Math.Max(mPages.Count, 1)
        i = Math.Max(0, Math.Min(i, n - 1))
        ppvReport.StartPage = i
        labPage.Text = "Trang " & (i + 1) & "/" & n
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrev.Click
        ShowPage(ppvReport.StartPage - 1)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNext.Click
        ShowPage(ppvReport.StartPage + 1)
    End Sub

    ''' <summary>The whole page in the window (Mono's AutoZoom gives half of it), or back to 100%.</summary>
    Private Sub cmdZoom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdZoom.Click
        With ppvReport.Document.DefaultPageSettings
            Dim w As Integer = If(.Landscape, .PaperSize.Height, .PaperSize.Width), h As Integer = If(.Landscape, .PaperSize.Width, .PaperSize.Height)
            ppvReport.Zoom = If(cmdZoom.Checked, Math.Min((ppvReport.Width - 40) / w, (ppvReport.Height - 40) / h), 1.0R)
        End With
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        Try
            Using dlg As New PrintDialog
                dlg.UseEXDialog = True
                dlg.AllowSomePages = False
                dlg.PrinterSettings = New PrinterSettings
                If dlg.ShowDialog(Me) = DialogResult.OK Then Print(dlg.PrinterSettings)
            End Using
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
