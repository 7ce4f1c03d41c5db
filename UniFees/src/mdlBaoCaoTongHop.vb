''' <summary>
''' Builds C1Report reports for fee listings from layouts stored as XML text, then widens them at
''' run time with one column per fee item or per month. TaoBaoCaoMau is the shared first step: it
''' loads the named layout, binds the data view and fills the title and signature fields, and every
''' other routine here calls it before adding columns. The column builders then read two marker
''' fields in the layout, Le_trai for the starting position and height and Do_rong for the total
''' width to share out. They lay out header labels, bound values, sums and narrow bordered
''' separators from left to right. Each column's data comes from a recordset column whose name is
''' built from an item ID or a month number, so the data view must already carry those columns.
''' </summary>
Module mdlBaoCaoTongHop
    Private Const gDonvi_do As Double = 567
    ' 1 pixel = 1/567 cm
    Private Const gPointToCm As Double = 28.3
    'C1.Report.dll in A4 Then width = 8.27 inch * 1440(Twip/Inch) = 11907 Twip
    ' height = 11.7 inch * 1440(Twip/Inch) = 16839.9 Twip
    'C1.Report.dll in A3 Then width = 11.7 inch * 1440(Twip/Inch) = 16839.9 Twip
    ' height = 16.53 inch * 1440(Twip/Inch) = 23814 Twi
    Private Const PageWidthA4 As Double = 11907
    Private Const PageHeightA4 As Double = 16839.9
    Private Const PageWidthA3 As Double = 16839.9
    Private Const PageHeightA3 As Double = 23814

    ''' <summary>
    ''' Unit key passed, together with the current user's ID, to the title lookup in TaoBaoCaoMau,
    ''' so every report in this module reads its title and signature texts for this same key.
    ''' </summary>
    Private ID_dv As String = "P1"
    ''' <summary>
    ''' Loads the layout, binds the data and fills the titles; the column builders below depend on
    ''' it having run first, because they read marker fields and sections from the loaded layout.
    ''' When LoadReportNote returns an empty string nothing is loaded, bound or filled, and c1r
    ''' keeps whatever definition it held before the call. Tieu_de1 to Tieu_de4 are written only
    ''' into fields with exactly those names, so a layout that lacks one simply ignores that
    ''' argument.
    ''' </summary>
    Public Sub TaoBaoCaoMau(ByVal c1r As C1.C1Report.C1Report, ByVal ReportName As String, ByVal DataReport As DataView, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String, ByVal Tieu_de3 As String, ByVal Tieu_de4 As String)
        Dim Bsv As New GarviLin.BLL.Business.ReportView_BLL
        Dim xml_report_note As String
        Dim temp1 As Integer
        Dim bctd As New GarviLin.BLL.Business.BaoCaoTieuDe_BLL(ID_dv, gobjUser.UserID)
        ' The layout is kept as XML text under the report name and is parsed here from that text.
        xml_report_note = Bsv.LoadReportNote(ReportName)

        If xml_report_note <> "" Then
            Dim xml_read As New System.Xml.XmlDocument
            ' Malformed text makes LoadXml throw an XmlException; nothing here catches it, so it
            ' reaches the caller with c1r not yet loaded from it.
            xml_read.LoadXml(xml_report_note)
            ' Loads the definition named ReportName from the parsed document into c1r, replacing
            ' what it held before.
            c1r.Load(xml_read, ReportName)
            c1r.ReportName = ReportName
            ' The view is bound after the layout is loaded, and the calculated fields the callers
            ' add later read their columns from it.
            c1r.DataSource.Recordset = DataReport

            ' Each field is looked up by name before it is written, so one routine serves layouts
            ' that carry any subset of these title fields.
            If c1r.Fields.Contains("Tieu_de1") Then

                c1r.Fields("Tieu_de1").Text = Tieu_de1
            End If
            If c1r.Fields.Contains("Tieu_de2") Then

                c1r.Fields("Tieu_de2").Text = Tieu_de2
            End If

            If c1r.Fields.Contains("Tieu_de3") Then

                c1r.Fields("Tieu_de3").Text = Tieu_de3
            End If
            If c1r.Fields.Contains("Tieu_de4") Then

                c1r.Fields("Tieu_de4").Text = Tieu_de4
            End If

            'Ten BO 
            ' Theen truong
            'Chuc danh 1 du0oi te6n tr'ng
            'Chuc danh nguoi ky 1 
            'Combo 1 ten truong
            If bctd.Count > 0 Then


                If c1r.Fields.Contains("Tieu_de_ten_bo") Then

                    c1r.Fields("Tieu_de_ten_bo").Text = bctd.BaoCaoTieuDe(0).Tieu_de_ten_bo
                End If
                If c1r.Fields.Contains("Tieu_de_Ten_truong") Then

                    c1r.Fields("Tieu_de_Ten_truong").Text = bctd.BaoCaoTieuDe(0).Tieu_de_Ten_truong
                End If

                If c1r.Fields.Contains("Tieu_de_chuc_danh1") Then

                    c1r.Fields("Tieu_de_chuc_danh1").Text = bctd.BaoCaoTieuDe(0).Tieu_de_chuc_danh1
                End If
                If c1r.Fields.Contains("Tieu_de_chuc_danh2") Then

                    c1r.Fields("Tieu_de_chuc_danh2").Text = bctd.BaoCaoTieuDe(0).Tieu_de_chuc_danh2
                End If

                If c1r.Fields.Contains("Tieu_de_chuc_danh3") Then

                    c1r.Fields("Tieu_de_chuc_danh3").Text = bctd.BaoCaoTieuDe(0).Tieu_de_chuc_danh3
                End If
                If c1r.Fields.Contains("Tieu_de_chuc_danh4") Then

                    c1r.Fields("Tieu_de_chuc_danh4").Text = bctd.BaoCaoTieuDe(0).Tieu_de_chuc_danh4
                End If

                If c1r.Fields.Contains("Tieu_de_nguoi_ky1") Then

                    c1r.Fields("Tieu_de_nguoi_ky1").Text = bctd.BaoCaoTieuDe(0).Tieu_de_nguoi_ky1
                End If
                If c1r.Fields.Contains("Tieu_de_nguoi_ky2") Then

                    c1r.Fields("Tieu_de_nguoi_ky2").Text = bctd.BaoCaoTieuDe(0).Tieu_de_nguoi_ky2
                End If
                If c1r.Fields.Contains("Tieu_de_nguoi_ky3") Then

                    c1r.Fields("Tieu_de_nguoi_ky3").Text = bctd.BaoCaoTieuDe(0).Tieu_de_nguoi_ky3
                End If
                If c1r.Fields.Contains("Tieu_de_nguoi_ky4") Then

                    c1r.Fields("Tieu_de_nguoi_ky4").Text = bctd.BaoCaoTieuDe(0).Tieu_de_nguoi_ky4
                End If

                If c1r.Fields.Contains("Tieu_de_noi_ky") Then

                    ' The place text is followed by the current date rather than a date from the
                    ' data, built from Day, Month and Year with no zero padding; day 5 of month 3
                    ' gives the place, then ", Ngày 5 tháng 3 năm " and the four-digit year.
                    c1r.Fields("Tieu_de_noi_ky").Text = CStr(bctd.BaoCaoTieuDe(0).Tieu_de_noi_ky) & ", " & "Ngày" & " " & CStr(Now.Day.ToString) & " " & "tháng" & " " & CStr(Now.Month.ToString) & " " & "năm" & " " & CStr(Now.Year.ToString)
                End If
            Else
                ' Mirrors the branch above: the same eleven fields, each blanked only if the
                ' layout has it.
                If c1r.Fields.Contains("Tieu_de_ten_bo") Then

                    c1r.Fields("Tieu_de_ten_bo").Text = ""
                End If
                If c1r.Fields.Contains("Tieu_de_Ten_truong") Then

                    c1r.Fields("Tieu_de_Ten_truong").Text = ""
                End If

                If c1r.Fields.Contains("Tieu_de_chuc_danh1") Then

                    c1r.Fields("Tieu_de_chuc_danh1").Text = ""
                End If
                If c1r.Fields.Contains("Tieu_de_chuc_danh2") Then

                    c1r.Fields("Tieu_de_chuc_danh2").Text = ""
                End If

                If c1r.Fields.Contains("Tieu_de_chuc_danh3") Then

                    c1r.Fields("Tieu_de_chuc_danh3").Text = ""
                End If
                If c1r.Fields.Contains("Tieu_de_chuc_danh4") Then

                    c1r.Fields("Tieu_de_chuc_danh4").Text = ""
                End If

                If c1r.Fields.Contains("Tieu_de_nguoi_ky1") Then

                    c1r.Fields("Tieu_de_nguoi_ky1").Text = ""
                End If
                If c1r.Fields.Contains("Tieu_de_nguoi_ky2") Then

                    c1r.Fields("Tieu_de_nguoi_ky2").Text = ""
                End If
                If c1r.Fields.Contains("Tieu_de_nguoi_ky3") Then

                    c1r.Fields("Tieu_de_nguoi_ky3").Text = ""
                End If
                If c1r.Fields.Contains("Tieu_de_nguoi_ky4") Then

                    c1r.Fields("Tieu_de_nguoi_ky4").Text = ""
                End If

                If c1r.Fields.Contains("Tieu_de_noi_ky") Then

                    c1r.Fields("Tieu_de_noi_ky").Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one column for each row of dtKhoanThu, which must supply ID_thu_chi and Ten_thu_chi.
    ''' Each column gets a bold label in the page header, the row value in Detail, a subtotal in
    ''' GroupHeader1 when the layout has a group, and a grand total in the report footer.
    ''' FieldWidth, FieldLeft and FieldHeight act only as fallbacks that the layout's Le_trai and
    ''' Do_rong fields override; FieldTop is always taken as passed.
    ''' </summary>
    Public Sub TaoBaoCaoBienLaiThuDanhSachChiTietKhoanThu(ByRef c1r As C1.C1Report.C1Report, ByVal FieldWidth As Double, ByVal FieldLeft As Integer, ByVal FieldTop As Integer, ByVal FieldHeight As Integer, ByVal ReportName As String, ByVal DataReport As DataView, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String, ByVal Tieu_de3 As String, ByVal dtKhoanThu As DataTable)
        Dim fl As C1.C1Report.Field
        TaoBaoCaoMau(c1r, ReportName, DataReport, Tieu_de1, Tieu_de2, Tieu_de3, "")
        ' The label height defaults to the page header's full height and is replaced by Le_trai's
        ' height when that field exists.
        FieldHeight = CInt(c1r.Sections(C1.C1Report.SectionTypeEnum.PageHeader).Height)
        ' An empty item table adds no columns, which also keeps the width division below from
        ' dividing by zero.
        If dtKhoanThu.Rows.Count > 0 Then
            ' Le_trai marks where the first column starts: its Left becomes the running x position
            ' and its Height becomes the label height.
            If c1r.Fields.Contains("Le_trai") Then

                FieldLeft = CInt(c1r.Fields("Le_trai").Left)
                FieldHeight = CInt(c1r.Fields("Le_trai").Height)
            End If
            If c1r.Fields.Contains("Do_rong") Then

                ' The marker's width is shared evenly among the items as a Double, so nothing is
                ' lost to rounding here; a Do_rong 6000 wide with 4 items gives 1500 per column.
                ' Without the marker, the caller's FieldWidth is split the same way.
                FieldWidth = c1r.Fields("Do_rong").Width / dtKhoanThu.Rows.Count
            Else
                FieldWidth = FieldWidth / dtKhoanThu.Rows.Count
            End If
            For i As Integer = 0 To dtKhoanThu.Rows.Count - 1
                With c1r.Sections(C1.C1Report.SectionTypeEnum.PageHeader)
                    ' The label sits 15 in from the column's left edge at the caller's FieldTop,
                    ' which this routine never reads from the layout, and is named "2KT" plus the
                    ' item ID.
                    fl = .Fields.Add("2KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), FieldLeft + 15, FieldTop, FieldWidth, FieldHeight)
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    fl.Font.Bold = True
                    ' A field only 5 wide at the column's right edge, named after the item, with a
                    ' single black border; it draws the line between this column and the next.
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, FieldTop, 5, FieldHeight)
                    fl.LineSlant = 1
                    fl.LineWidth = 5
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                With c1r.Sections(C1.C1Report.SectionTypeEnum.Detail)
                    ' Calculated makes the text "KT" plus the item ID an expression, so each
                    ' detail row shows the data view's column of that name; item 12 reads column
                    ' KT12, which the view must contain.
                    fl = .Fields.Add("1KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, FieldLeft + 15, 0, FieldWidth, .Height)
                    fl.Calculated = True
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    ' Align is set to 7 above and to 8 on the next line; the field keeps the later
                    ' value.
                    fl.Format = "##,##0"
                    fl.Align = 8
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, .Height)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                ' A C1Report has five fixed sections, and each group adds a header and a footer,
                ' so a count above five means at least one group exists and GroupHeader1 can be
                ' filled.
                If c1r.Sections.Count > 5 Then
                    With c1r.Sections(C1.C1Report.SectionTypeEnum.GroupHeader1)
                        ' The expression "=SUM(KT" plus the ID, placed in the group header, is
                        ' evaluated over each group's records, giving that group's subtotal for
                        ' this item.
                        fl = .Fields.Add("1KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "=SUM(KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString & ")", FieldLeft + 15, 0, FieldWidth, .Height)
                        fl.Calculated = True
                        fl.Align = 8
                        fl.Font.Name = "Times New Roman"
                        fl.Font.Size = 10
                        fl.Font.Bold = True
                        fl.Format = "##,##0"
                        fl.Align = 8
                        fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, .Height)
                        fl.LineSlant = 1
                        fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                        fl.BorderColor = Color.Black
                    End With
                End If
                With c1r.Sections(C1.C1Report.SectionTypeEnum.Footer)
                    ' The same sum in the report footer covers every record and gives the grand
                    ' total; the field takes the Detail height so the total row matches the data
                    ' rows.
                    fl = .Fields.Add("2KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "=SUM(KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString & ")", FieldLeft + 15, 0, FieldWidth, c1r.Sections(C1.C1Report.SectionTypeEnum.Detail).Height)
                    fl.Calculated = True
                    fl.Align = 8
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    fl.Font.Bold = True
                    fl.Format = "##,##0"
                    fl.Align = 8
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, c1r.Sections(C1.C1Report.SectionTypeEnum.Detail).Height)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With
                ' The next column starts where this one ends. CInt rounds halves to even, so a
                ' FieldLeft of 2000 and a width of 1500.5 give CInt(3500.5) = 3500, and such
                ' rounding can add up across many columns.
                FieldLeft = CInt(FieldLeft + FieldWidth)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Uses the same column layout as TaoBaoCaoBienLaiThuDanhSachChiTietKhoanThu but adds no Detail
    ''' value. Each item appears as a non-bold subtotal in GroupHeader3, when the layout has at
    ''' least three groups, and as a bold total in the report footer, both summed from the view's KT
    ''' column for that item.
    ''' </summary>
    Public Sub TaoBaoCaoBienLaiThuDanhSachChiTietKhoanThuTheoLop(ByRef c1r As C1.C1Report.C1Report, ByVal FieldWidth As Double, ByVal FieldLeft As Integer, ByVal FieldTop As Integer, ByVal FieldHeight As Integer, ByVal ReportName As String, ByVal DataReport As DataView, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String, ByVal Tieu_de3 As String, ByVal dtKhoanThu As DataTable)
        Dim fl As C1.C1Report.Field
        TaoBaoCaoMau(c1r, ReportName, DataReport, Tieu_de1, Tieu_de2, Tieu_de3, "")
        FieldHeight = CInt(c1r.Sections(C1.C1Report.SectionTypeEnum.PageHeader).Height)
        If dtKhoanThu.Rows.Count > 0 Then
            If c1r.Fields.Contains("Le_trai") Then

                FieldLeft = CInt(c1r.Fields("Le_trai").Left)
                FieldHeight = CInt(c1r.Fields("Le_trai").Height)
            End If
            If c1r.Fields.Contains("Do_rong") Then

                FieldWidth = c1r.Fields("Do_rong").Width / dtKhoanThu.Rows.Count
            Else
                FieldWidth = FieldWidth / dtKhoanThu.Rows.Count
            End If
            For i As Integer = 0 To dtKhoanThu.Rows.Count - 1
                With c1r.Sections(C1.C1Report.SectionTypeEnum.PageHeader)
                    fl = .Fields.Add("2KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), FieldLeft + 15, FieldTop, FieldWidth, FieldHeight)
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    fl.Font.Bold = True
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, FieldTop, 5, FieldHeight)
                    fl.LineSlant = 1
                    fl.LineWidth = 5
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                ' Five fixed sections plus a header and footer per group means two groups make
                ' nine sections, so only three or more groups exceed nine and guarantee
                ' GroupHeader3.
                If c1r.Sections.Count > 9 Then
                    With c1r.Sections(C1.C1Report.SectionTypeEnum.GroupHeader3)
                        fl = .Fields.Add("1KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "=SUM(KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString & ")", FieldLeft + 15, 0, FieldWidth, .Height)
                        fl.Calculated = True
                        fl.Align = 8
                        fl.Font.Name = "Times New Roman"
                        fl.Font.Size = 10
                        fl.Font.Bold = False
                        fl.Format = "##,##0"
                        fl.Align = 8
                        fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, .Height)
                        fl.LineSlant = 1
                        fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                        fl.BorderColor = Color.Black
                    End With
                End If
                With c1r.Sections(C1.C1Report.SectionTypeEnum.Footer)
                    ' Unlike the first builder, the footer total here uses the footer's own height
                    ' rather than the Detail height.
                    fl = .Fields.Add("2KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "=SUM(KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString & ")", FieldLeft + 15, 0, FieldWidth, .Height)
                    fl.Calculated = True
                    fl.Align = 8
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    fl.Font.Bold = True
                    fl.Format = "##,##0"
                    fl.Align = 8
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, .Height)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With
                FieldLeft = CInt(FieldLeft + FieldWidth)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Detail-only variant: each item gets a page header label and a 12-point calculated value per
    ''' row, with no subtotals or totals. FieldHeight is not preset from the page header here, so
    ''' without Le_trai the caller's value sizes the labels.
    ''' </summary>
    Public Sub TaoBaoCaoChiTietCacKhoanThu(ByVal c1r As C1.C1Report.C1Report, ByVal FieldWidth As Double, ByVal FieldLeft As Integer, ByVal FieldTop As Integer, ByVal FieldHeight As Integer, ByVal ReportName As String, ByVal DataReport As DataView, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String, ByVal Tieu_de3 As String, ByVal dtKhoanThu As DataTable)
        Dim fl As C1.C1Report.Field
        TaoBaoCaoMau(c1r, ReportName, DataReport, Tieu_de1, Tieu_de2, Tieu_de3, "")
        If dtKhoanThu.Rows.Count > 0 Then
            If c1r.Fields.Contains("Le_trai") Then

                FieldLeft = CInt(c1r.Fields("Le_trai").Left)
                FieldHeight = CInt(c1r.Fields("Le_trai").Height)
            End If
            If c1r.Fields.Contains("Do_rong") Then

                FieldWidth = c1r.Fields("Do_rong").Width / dtKhoanThu.Rows.Count
            Else
                FieldWidth = FieldWidth / dtKhoanThu.Rows.Count
            End If
            For i As Integer = 0 To dtKhoanThu.Rows.Count - 1
                With c1r.Sections(C1.C1Report.SectionTypeEnum.PageHeader)
                    fl = .Fields.Add("2KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), FieldLeft + 15, FieldTop, FieldWidth, FieldHeight)
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    fl.Font.Bold = True
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, FieldTop, 5, FieldHeight)
                    fl.LineSlant = 1
                    fl.LineWidth = 5
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                With c1r.Sections(C1.C1Report.SectionTypeEnum.Detail)
                    ' As in the first builder, the value comes from the view's column named "KT"
                    ' plus the item ID.
                    fl = .Fields.Add("1KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, FieldLeft + 15, 0, FieldWidth, .Height)
                    fl.Calculated = True
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 12
                    fl.Format = "##,##0"
                    fl.Align = 8
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, .Height)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With
                FieldLeft = CInt(FieldLeft + FieldWidth)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Summary variant: each item's sum, "=Sum(KT" plus the ID, is placed in GroupHeader1 through
    ''' GroupHeader4 and no Detail value is added, so the layout must define at least four groups.
    ''' Unlike the other builders, nothing checks the section count first. Only the GroupHeader1
    ''' value is bold.
    ''' </summary>
    Public Sub TaoBaoCaoTongHopCacKhoanThu(ByVal c1r As C1.C1Report.C1Report, ByVal FieldWidth As Double, ByVal FieldLeft As Integer, ByVal FieldTop As Integer, ByVal FieldHeight As Integer, ByVal ReportName As String, ByVal DataReport As DataView, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String, ByVal Tieu_de3 As String, ByVal dtKhoanThu As DataTable)
        Dim fl As C1.C1Report.Field
        TaoBaoCaoMau(c1r, ReportName, DataReport, Tieu_de1, Tieu_de2, Tieu_de3, "")
        If dtKhoanThu.Rows.Count > 0 Then
            If c1r.Fields.Contains("Le_trai") Then

                FieldLeft = CInt(c1r.Fields("Le_trai").Left)
                FieldHeight = CInt(c1r.Fields("Le_trai").Height)
            End If
            If c1r.Fields.Contains("Do_rong") Then

                FieldWidth = c1r.Fields("Do_rong").Width / dtKhoanThu.Rows.Count
            Else
                FieldWidth = FieldWidth / dtKhoanThu.Rows.Count
            End If
            For i As Integer = 0 To dtKhoanThu.Rows.Count - 1
                With c1r.Sections(C1.C1Report.SectionTypeEnum.PageHeader)
                    fl = .Fields.Add("2KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), FieldLeft + 15, FieldTop, FieldWidth, FieldHeight)
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    fl.Font.Bold = True
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, FieldTop, 5, FieldHeight)
                    fl.LineSlant = 1
                    fl.LineWidth = 5
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                With c1r.Sections(C1.C1Report.SectionTypeEnum.GroupHeader1)
                    fl = .Fields.Add("1KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "=Sum(KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString & ")", FieldLeft + 15, 0, FieldWidth, .Height)
                    fl.Calculated = True
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 12
                    fl.Font.Bold = True
                    fl.Format = "##,##0"
                    fl.Align = 8
                    ' This separator has a fixed height of 15 * 23 = 345 instead of the section
                    ' height, as it also does in GroupHeader2 and GroupHeader4; only GroupHeader3
                    ' uses its own height.
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, 15 * 23)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                With c1r.Sections(C1.C1Report.SectionTypeEnum.GroupHeader2)
                    fl = .Fields.Add("1KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "=Sum(KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString & ")", FieldLeft + 15, 0, FieldWidth, .Height)
                    fl.Calculated = True
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 12
                    fl.Format = "##,##0"
                    fl.Align = 8
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, 15 * 23)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                With c1r.Sections(C1.C1Report.SectionTypeEnum.GroupHeader3)
                    fl = .Fields.Add("1KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "=Sum(KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString & ")", FieldLeft + 15, 0, FieldWidth, .Height)
                    fl.Calculated = True
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 12
                    fl.Format = "##,##0"
                    fl.Align = 8
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, .Height)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                With c1r.Sections(C1.C1Report.SectionTypeEnum.GroupHeader4)
                    fl = .Fields.Add("1KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString, "=Sum(KT" & dtKhoanThu.Rows(i)("ID_thu_chi").ToString & ")", FieldLeft + 15, 0, FieldWidth, .Height)
                    fl.Calculated = True
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 12
                    fl.Format = "##,##0"
                    fl.Align = 8
                    fl = .Fields.Add(CType(dtKhoanThu.Rows(i)("Ten_thu_chi"), String), "", FieldLeft + FieldWidth, 0, 5, 15 * 23)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With
                FieldLeft = CInt(FieldLeft + FieldWidth)
            Next
        End If
    End Sub


    ''' <summary>
    ''' This adds one column per month from Tu_thang to Den_thang inclusive, with its total in the
    ''' report footer. If Den_thang is before Tu_thang nothing is added beyond the template.
    ''' </summary>
    Public Sub TaoBaoCaoDanhSachDuyetHoTroSinhHoatPhi(ByVal c1r As C1.C1Report.C1Report, ByVal FieldWidth As Double, ByVal FieldLeft As Integer, ByVal FieldTop As Integer, ByVal FieldHeight As Integer, ByVal ReportName As String, ByVal DataReport As Object, ByVal Tieu_de1 As String, ByVal Tieu_de2 As String, ByVal Tieu_de3 As String, ByVal Tu_thang As Integer, ByVal Den_thang As Integer)
        Dim fl As C1.C1Report.Field
        ' DataReport is typed Object here, but TaoBaoCaoMau takes a DataView, so the argument is
        ' converted at run time, and a non-null value that is not a DataView throws an
        ' InvalidCastException.
        TaoBaoCaoMau(c1r, ReportName, DataReport, Tieu_de1, Tieu_de2, Tieu_de3, "")
        ' Inclusive month count: Tu_thang 3 and Den_thang 6 give 4 columns; a reversed range gives
        ' zero or less and skips every column.
        Dim x As Integer = Den_thang - Tu_thang + 1
        If x > 0 Then
            If c1r.Fields.Contains("Le_trai") Then

                ' Only Le_trai's Left is taken here; its Height is used below to work out the
                ' label height.
                FieldLeft = CInt(c1r.Fields("Le_trai").Left)
            End If

            If c1r.Fields.Contains("Do_rong") Then

                ' Do_rong supplies both the shared width and the label top; a Do_rong 4800 wide
                ' with 4 months gives columns of 1200 each.
                FieldWidth = c1r.Fields("Do_rong").Width / x
                FieldTop = CInt(c1r.Fields("Do_rong").Top)

                If c1r.Fields.Contains("Le_trai") Then

                    ' The label height is Le_trai's height minus Do_rong's top; a Le_trai 900 high
                    ' and a Do_rong at top 300 give labels 600 high. Without Le_trai, the height
                    ' falls back to Do_rong's top itself.
                    FieldHeight = CInt(c1r.Fields("Le_trai").Height - c1r.Fields("Do_rong").Top)
                Else
                    FieldHeight = CInt(c1r.Fields("Do_rong").Top)
                End If

            Else
                ' Without Do_rong, the caller's FieldWidth is split, and FieldTop and FieldHeight
                ' are used as passed.
                FieldWidth = FieldWidth / x
            End If
            ' Month numbers go straight into names and text: month 5 gives the label "Tháng 5",
            ' the header field "2So_tien_thang5" and a detail value read from the view's column
            ' So_tien_thang5, so the view needs one such column for each month in the range.
            For i As Integer = Tu_thang To Den_thang
                With c1r.Sections(C1.C1Report.SectionTypeEnum.PageHeader)
                    fl = .Fields.Add("2So_tien_thang" & i.ToString, "Tháng " & i.ToString, FieldLeft + 15, FieldTop, FieldWidth, FieldHeight)
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    fl.Font.Bold = True
                    ' Separators here are named after the month, with a different prefix in each
                    ' section (LineThang, LineThang1 and LineThang2), instead of the item name
                    ' used by the fee-item builders.
                    fl = .Fields.Add("LineThang" & i.ToString, "", FieldLeft + FieldWidth, FieldTop, 5, FieldHeight)
                    fl.LineSlant = 1
                    fl.LineWidth = 5
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                With c1r.Sections(C1.C1Report.SectionTypeEnum.Detail)
                    ' Calculated turns "So_tien_thang" plus the month into a reference to that
                    ' column, shown with thousands grouping.
                    fl = .Fields.Add("1So_tien_thang" & i.ToString, "So_tien_thang" & i.ToString, FieldLeft + 15, 0, FieldWidth, .Height)
                    fl.Format = "#,##0"
                    fl.Calculated = True
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    fl = .Fields.Add("LineThang1" & i.ToString, "", FieldLeft + FieldWidth, 0, 5, .Height)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With

                With c1r.Sections(C1.C1Report.SectionTypeEnum.Footer)
                    ' The footer sum over every record gives the month's total, sized to the
                    ' Detail height so it lines up with the data rows.
                    fl = .Fields.Add("2So_tien_thang" & i.ToString, "=SUM(So_tien_thang" & i.ToString & ")", FieldLeft + 15, 0, FieldWidth, c1r.Sections(C1.C1Report.SectionTypeEnum.Detail).Height)
                    fl.Format = "#,##0"
                    fl.Calculated = True
                    fl.Align = 7
                    fl.Font.Name = "Times New Roman"
                    fl.Font.Size = 10
                    fl.Font.Bold = True
                    fl = .Fields.Add("LineThang2" & i.ToString, "", FieldLeft + FieldWidth, 0, 5, c1r.Sections(C1.C1Report.SectionTypeEnum.Detail).Height)
                    fl.LineSlant = 1
                    fl.BorderStyle = C1.C1Report.BorderStyleEnum.Single
                    fl.BorderColor = Color.Black
                End With
                ' Moves on to the next month's column, rounding with CInt as the fee-item builders
                ' do.
                FieldLeft = CInt(FieldLeft + FieldWidth)
            Next
        End If
    End Sub

End Module
