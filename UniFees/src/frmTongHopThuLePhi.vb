''' <summary>
''' Builds and shows a summary of what each student owes, was excused from and has paid for the fee
''' kinds ticked in lvKhoanLePhi, either for one term or for the whole course, and feeds the same
''' data to reports, printed confirmation slips, SMS and Excel. On load the combos, fee list and
''' grid are prepared and Loader is set last. cmdTongHop_LopTinChi fetches the table, rebuilds the
''' grid's columns for the chosen kind, records that kind in mTheoKy, binds the table's DefaultView,
''' adds the name sort key and then calls LocSinhVien. LocSinhVien filters that one shared DataView
''' and recomputes the total labels, so every later print or export sees the same filtered rows.
''' TongHopHocPhiVaKinhPhiDaoTao merges two summary tables by ID_sv.
''' </summary>
Public Class frmTongHopThuLePhi
    ''' <summary>
    ''' Stays False until the form's Load handler has finished, so combo changes made while loading
    ''' do not run LocSinhVien.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' The kind of the summary on the grid (True = one term), set when it is made. Filter, totals and prints
    ''' read it rather than radTheo_ky, which the user may switch afterwards (a whole-course table has no
    ''' Thieu_thua_cuoi_cung).
    ''' </summary>
    Dim mTheoKy As Boolean = True
    ''' <summary>
    ''' Letter sequence passed with each full name to ConvertToNumber; the result fills the
    ''' Hoten_Order column that the name sort reads.
    ''' </summary>
    Dim strUnicode As String = "AÁÀẢẠÃaáàảạãĂẮẰẲẶẴăắằẳặẵÂẤẨẬẪâấầậẫBbCcDdĐđEÉÈẺẼẸeéèẻẽẹÊẾỀỂỄỆêếềểễệFfGgHhIÍÌỈĨỊiíìỉĩịJjKkLlMmNnOÓÒỎÕỌoóòỏõọÔỐỒỔỖỘôốồổỗộƠỚỜỞỠỢơớờởỡợPpQqRrSsTtUÚÙỦŨỤuúùủũụƯỨỪỬỮỰưứừửựVvXxYÝỲỶỸỴyýỳỷỹỵ"
    ''' <summary>
    ''' Shows the extra print buttons that only some unit codes use; any other code leaves both
    ''' buttons as they were.
    ''' </summary>
    Private Sub TuyBienDonViSuDung()
        Select Case gDon_vi_su_dung
            Case "IXVIZO"
                cmdBaoCaoLapThuHocPhi.Visible = True
            Case "TALTEVEX"
                cmdPrintHoanhThanh.Visible = True
        End Select

    End Sub
    ''' <summary>
    ''' Fills the term and year combos. cmdTongHop_LopTinChi later reads the term's SelectedValue
    ''' and the year's Text, and the report titles read both as text. A failure is shown as a
    ''' message, so the form still loads.
    ''' </summary>
    Private Sub Fill_Combo()
        Try
            Add_Hocky(cmbHoc_ky)
            Add_Namhoc(cmbNam_hoc)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills lvKhoanLePhi with one unchecked item per income or expense kind; each item's Name
    ''' holds ID_thu_chi, which cmdTongHop_LopTinChi joins into its ID list, and its Text is what
    ''' the report captions list.
    ''' </summary>
    Private Sub Load_DanhMucLoaiThuChi_List()
        Dim dt As DataTable
        Dim strTong_hop_thu_le_phi_tat_ca As String
        Try
            Dim objBLL As New GarviLin.BLL.Business.BienLaiThu_BLL
            Dim objThamSo As New GarviLin.BLL.Business.ThamSoHeThong_BLL
            ' System parameter: "1" lists every income or expense kind, any other value lists only
            ' the fee kinds.
            strTong_hop_thu_le_phi_tat_ca = objThamSo.Doc_tham_so("Tong_hop_thu_le_phi_tat_ca")
            If strTong_hop_thu_le_phi_tat_ca = "1" Then
                dt = objBLL.Load_DanhMucLoaiThuChi_List
            Else
                dt = objBLL.Load_DanhMucLoaiThuChiLePhi_List
            End If

            ' Clearing first means a repeated call replaces the list rather than appending to it.
            lvKhoanLePhi.Items.Clear()
            ' For this one unit code, rows whose Khoan_thu_ktx is not 0 are hidden; the loop below
            ' walks DefaultView, so it sees only rows that pass this filter.
            If gDon_vi_su_dung = "PELVILIO" Then
                dt.DefaultView.RowFilter = "Khoan_thu_ktx=0"
            End If
            For i As Integer = 0 To dt.DefaultView.Count - 1
                Dim lst As New ListViewItem
                lst.Text = dt.DefaultView(i)("Ten_thu_chi").ToString
                lst.Name = dt.DefaultView(i)("ID_thu_chi").ToString
                lvKhoanLePhi.Items.Add(lst)
            Next
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid's columns for a one-term summary: student fields, balance carried from the
    ''' previous term, amounts due, excused, paid, refunded and the term and final balances. Every
    ''' column is read-only and bound by DataPropertyName, so the bound table must have these field
    ''' names.
    ''' </summary>
    Private Sub FormatDataViewTheoKy()
        Try
            ' Removing the old columns first lets a switch between term and whole-course summaries
            ' start from a clean column set.
            grdViewTongHop.Columns.Clear()

            Dim dg As New DataGridViewTextBoxColumn
            With dg
                .Name = "Ma_sv"
                .DataPropertyName = "Ma_sv"
                .HeaderText = My.Resources.Ma_sv
                .MinimumWidth = 80
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg)

            Dim dg1 As New DataGridViewTextBoxColumn
            With dg1
                .Name = "Ho_ten"
                .DataPropertyName = "Ho_ten"
                .HeaderText = My.Resources.Ho_ten
                .MinimumWidth = 170
                .Width = 170
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg1)

            Dim dg6 As New DataGridViewTextBoxColumn
            With dg6
                .Name = "Ngay_sinh"
                .DataPropertyName = "Ngay_sinh"
                .HeaderText = My.Resources.Ngay_sinh
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg6)

            Dim dg2 As New DataGridViewTextBoxColumn
            With dg2
                .Name = "Ten_lop"
                .DataPropertyName = "Ten_lop"
                .HeaderText = My.Resources.Ten_lop
                .MinimumWidth = 80
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg2)

            Dim dg7 As New DataGridViewTextBoxColumn
            With dg7
                .Name = "Thieu_thua_ky_truoc"
                .DataPropertyName = "Thieu_thua_ky_truoc"
                .HeaderText = My.Resources.Thieu_thua_ky_truoc
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg7)

            Dim dg3 As New DataGridViewTextBoxColumn
            With dg3
                .Name = "So_tien_phai_nop"
                .DataPropertyName = "So_tien_phai_nop"
                .HeaderText = My.Resources.So_tien_phai_nop
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg3)

            Dim dg4 As New DataGridViewTextBoxColumn
            With dg4
                .Name = "So_tien_mien_giam"
                .DataPropertyName = "So_tien_mien_giam"
                .HeaderText = My.Resources.So_tien_mien_giam
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg4)
            ' This unit's data carries a So_tien_bu_kinh_phi field, so the column is added only
            ' for it, between the excused and paid amounts.
            If gDon_vi_su_dung = "PELVILIO" Then
                Dim dg4ssc As New DataGridViewTextBoxColumn
                With dg4ssc
                    .Name = "So_tien_bu_kinh_phi"
                    .DataPropertyName = "So_tien_bu_kinh_phi"
                    .HeaderText = "Hỗ trợ học phí trong kỳ"
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "N0"
                    .DefaultCellStyle.NullValue = ""
                    .ReadOnly = True
                End With
                Me.grdViewTongHop.Columns.Add(dg4ssc)
            End If

            Dim dg5 As New DataGridViewTextBoxColumn
            With dg5
                .Name = "so_tien_nop"
                .DataPropertyName = "so_tien_nop"
                .HeaderText = My.Resources.so_tien_nop
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg5)

            Dim dg5c As New DataGridViewTextBoxColumn
            With dg5c
                .Name = "So_tien_da_nop"
                .DataPropertyName = "So_tien_da_nop"
                .HeaderText = My.Resources.So_tien_da_nop
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg5c)

            Dim dg5b As New DataGridViewTextBoxColumn
            With dg5b
                .Name = "So_tien_tra_lai"
                .DataPropertyName = "So_tien_tra_lai"
                .HeaderText = My.Resources.So_tien_tra_lai
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg5b)

            Dim dg6b As New DataGridViewTextBoxColumn
            With dg6b
                .Name = "Thieu_thua"
                .DataPropertyName = "Thieu_thua"
                .HeaderText = My.Resources.Thieu_thua
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg6b)

            ' The grid column's Name differs from the field it binds to, so code that looks the
            ' column up by name must use the grid name and not Thieu_thua_cuoi_cung.
            Dim dg6c As New DataGridViewTextBoxColumn
            With dg6c
                .Name = "ThieuThieu_thua_cuoi_cung_thua"
                .DataPropertyName = "Thieu_thua_cuoi_cung"
                .HeaderText = My.Resources.ThieuThieu_thua_cuoi_cung_thua
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg6c)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Whole-course column layout: like the one-term layout but with no previous-term or final
    ''' balance columns, and most amount columns at 120 wide instead of 100.
    ''' </summary>
    Private Sub FormatDataViewTheoToanKhoa()
        Try
            grdViewTongHop.Columns.Clear()

            Dim dg As New DataGridViewTextBoxColumn
            With dg
                .Name = "Ma_sv"
                .DataPropertyName = "Ma_sv"
                .HeaderText = My.Resources.Ma_sv
                .MinimumWidth = 80
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg)

            Dim dg1 As New DataGridViewTextBoxColumn
            With dg1
                .Name = "Ho_ten"
                .DataPropertyName = "Ho_ten"
                .HeaderText = My.Resources.Ho_ten
                .MinimumWidth = 170
                .Width = 170
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg1)

            Dim dg6 As New DataGridViewTextBoxColumn
            With dg6
                .Name = "Ngay_sinh"
                .DataPropertyName = "Ngay_sinh"
                .HeaderText = My.Resources.Ngay_sinh
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg6)

            Dim dg2 As New DataGridViewTextBoxColumn
            With dg2
                .Name = "Ten_lop"
                .DataPropertyName = "Ten_lop"
                .HeaderText = My.Resources.Ten_lop
                .MinimumWidth = 100
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg2)

            Dim dg3 As New DataGridViewTextBoxColumn
            With dg3
                .Name = "So_tien_phai_nop"
                .DataPropertyName = "So_tien_phai_nop"
                .HeaderText = My.Resources.So_tien_phai_nop
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg3)

            Dim dg4 As New DataGridViewTextBoxColumn
            With dg4
                .Name = "So_tien_mien_giam"
                .DataPropertyName = "So_tien_mien_giam"
                .HeaderText = My.Resources.So_tien_mien_giam
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg4)
            If gDon_vi_su_dung = "PELVILIO" Then
                Dim dg4ssc As New DataGridViewTextBoxColumn
                With dg4ssc
                    .Name = "So_tien_bu_kinh_phi"
                    .DataPropertyName = "So_tien_bu_kinh_phi"
                    .HeaderText = "Hỗ trợ học phí trong kỳ"
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "N0"
                    .DefaultCellStyle.NullValue = ""
                    .ReadOnly = True
                End With
                Me.grdViewTongHop.Columns.Add(dg4ssc)
            End If

            Dim dg5 As New DataGridViewTextBoxColumn
            With dg5
                .Name = "so_tien_nop"
                .DataPropertyName = "so_tien_nop"
                .HeaderText = My.Resources.so_tien_nop
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg5)

            Dim dg5b As New DataGridViewTextBoxColumn
            With dg5b
                .Name = "So_tien_da_nop"
                .DataPropertyName = "So_tien_da_nop"
                .HeaderText = My.Resources.So_tien_da_nop
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg5b)

            Dim dg5c As New DataGridViewTextBoxColumn
            With dg5c
                .Name = "So_tien_tra_lai"
                .DataPropertyName = "So_tien_tra_lai"
                .HeaderText = My.Resources.So_tien_tra_lai
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg5c)

            Dim dg6b As New DataGridViewTextBoxColumn
            With dg6b
                .Name = "Thieu_thua"
                .DataPropertyName = "Thieu_thua"
                .HeaderText = My.Resources.Thieu_thua
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            Me.grdViewTongHop.Columns.Add(dg6b)

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Gives the bound table a Hoten_Order column holding a sort key built from each Ho_ten, then
    ''' sorts the view by name or by Ma_sv to match cmbOrder. It expects the grid's DataSource to be
    ''' a DataView.
    ''' </summary>
    Private Sub ThemTruongSapXepTheoHoTen()
        Dim dtView As DataView = grdViewTongHop.DataSource
        ' The check stops a second call on the same table from adding the column again; a newly
        ' fetched table has no such column, so it gets fresh keys.
        If Not dtView.Table.Columns.Contains("Hoten_Order") Then
            dtView.Table.Columns.Add("Hoten_Order")
            For i As Integer = 0 To dtView.Table.Rows.Count - 1
                ' Every row of the table is keyed, including rows the current RowFilter hides, so
                ' a later filter change still sorts correctly.
                dtView.Table.Rows(i)("Hoten_Order") = ConvertToNumber(strUnicode, dtView.Table.Rows(i)("Ho_ten").ToString)
            Next
        End If
        ' Keeps the order that cmbOrder shows.
        dtView.Sort = If(cmbOrder.SelectedIndex = 1, "Hoten_Order", "Ma_sv")
    End Sub
    ''' <summary>
    ''' Rebuilds the RowFilter from cmbHienThi and the search box, applies it to the grid's view,
    ''' then adds up the visible rows into the total labels and the row count. It does nothing
    ''' before Loader is set or before any summary is bound.
    ''' </summary>
    Private Sub LocSinhVien()
        Try
            ' And here evaluates both sides; both are cheap property reads, so this is harmless.
            If Loader And grdViewTongHop.DataSource IsNot Nothing Then
                Dim dtView As DataView = grdViewTongHop.DataSource
                ' Base filter: keep only rows where at least one amount is non-zero, so students
                ' with nothing to show drop out. Each option below adds to it.
                Dim strFilter As String = "(So_tien_nop<>0 OR So_tien_mien_giam<>0 OR So_tien_da_nop<>0 OR So_tien_tra_lai<>0 OR Thieu_thua<>0) "

                ' Index 0 keeps only rows with a null Thoi_hoc. Indexes 1 and 2 add conditions
                ' only for a one-term summary; for a whole-course summary they keep just the base
                ' filter. Indexes 3–6 have a form for each kind: term summaries test
                ' Thieu_thua_cuoi_cung, whole-course ones test Thieu_thua.
                If cmbHienThi.SelectedIndex = 0 Then
                    strFilter += " AND Thoi_hoc Is Null"
                ElseIf cmbHienThi.SelectedIndex = 1 Then
                    ' The branches test mTheoKy, not radTheo_ky, because the filter must name only
                    ' fields that the bound table actually has.
                    If mTheoKy Then
                        strFilter += " AND Thoi_hoc Is Null AND (Thieu_thua<=0 OR Thieu_thua_cuoi_cung<=0)"
                    End If
                ElseIf cmbHienThi.SelectedIndex = 2 Then
                    If mTheoKy Then
                        strFilter += " AND Thoi_hoc Is Null AND Thieu_thua>0"
                    End If
                ElseIf cmbHienThi.SelectedIndex = 3 Then
                    If mTheoKy Then
                        strFilter += " AND Thoi_hoc Is Null AND Thieu_thua_cuoi_cung<=0"
                    Else
                        strFilter += " AND Thoi_hoc Is Null AND Thieu_thua<=0"
                    End If
                ElseIf cmbHienThi.SelectedIndex = 4 Then
                    If mTheoKy Then
                        strFilter += " AND Thoi_hoc Is Null AND Thieu_thua_cuoi_cung>0"
                    Else
                        strFilter += " AND Thoi_hoc Is Null AND Thieu_thua>0"
                    End If

                ElseIf cmbHienThi.SelectedIndex = 5 Then
                    If mTheoKy Then
                        strFilter += " AND Thoi_hoc=1 AND Thieu_thua_cuoi_cung>0"
                    Else
                        strFilter += " AND Thoi_hoc=1 AND Thieu_thua>0"
                    End If

                ElseIf cmbHienThi.SelectedIndex = 6 Then
                    If mTheoKy Then
                        strFilter += " AND Thoi_hoc=1 AND Thieu_thua_cuoi_cung=0"
                    Else
                        strFilter += " AND Thoi_hoc=1 AND Thieu_thua=0"
                    End If
                ElseIf gDon_vi_su_dung <> "PELVILIO" Then
                    strFilter = "1=1"
                End If
                ' The search matches a student code exactly or part of the full name. Quotes are
                ' doubled in the code part so a quote in the input cannot break the filter string.
                ' The clause is appended even after "1=1".
                If txtHo_ten.Text <> "" Then
                    strFilter = strFilter & " AND (Ma_sv='" & txtHo_ten.Text.Trim.Replace("'", "''") & "' OR Ho_ten LIKE '%" & LikeText(txtHo_ten.Text.Trim) & "%')"
                End If


                ' Setting RowFilter on the bound view also changes what the grid shows, so the
                ' totals below match the visible rows.
                dtView.RowFilter = strFilter
                Dim so_tien_phai_thu As Double = 0
                Dim so_tien_da_thu As Double = 0
                Dim so_tien_hoan_tra As Double = 0
                Dim so_tien_con_lai As Double = 0
                Dim so_tien_hoan_tra_cuoi_cung As Double = 0
                Dim so_tien_con_lai_cuoi_cung As Double = 0

                For i As Integer = 0 To dtView.Count - 1
                    ' DBNull turns into "" through ToString, so an empty cell counts as 0. IIf
                    ' with late binding lets the Object results be summed into Double.
                    so_tien_phai_thu += IIf(dtView(i)("so_tien_nop").ToString = "", 0, dtView(i)("so_tien_nop"))
                    so_tien_da_thu += IIf(dtView(i)("So_tien_da_nop").ToString = "", 0, dtView(i)("So_tien_da_nop"))

                    ' Positive balances add to the amount still owed; zero and negative ones add
                    ' to the refund total. Example: balances 200,000, -50,000 and 0 give owed
                    ' 200,000 and refund -50,000.
                    If (IIf(dtView(i)("Thieu_thua").ToString = "", 0, dtView(i)("Thieu_thua")) > 0) Then
                        so_tien_con_lai += IIf(dtView(i)("Thieu_thua").ToString = "", 0, dtView(i)("Thieu_thua"))
                    Else
                        so_tien_hoan_tra += IIf(dtView(i)("Thieu_thua").ToString = "", 0, dtView(i)("Thieu_thua"))
                    End If
                    ' Final balances exist only in one-term tables; for whole-course summaries
                    ' both final totals stay 0.
                    If mTheoKy Then
                        If (IIf(dtView(i)("Thieu_thua_cuoi_cung").ToString = "", 0, dtView(i)("Thieu_thua_cuoi_cung")) > 0) Then
                            so_tien_con_lai_cuoi_cung += IIf(dtView(i)("Thieu_thua_cuoi_cung").ToString = "", 0, dtView(i)("Thieu_thua_cuoi_cung"))
                        Else
                            so_tien_hoan_tra_cuoi_cung += IIf(dtView(i)("Thieu_thua_cuoi_cung").ToString = "", 0, dtView(i)("Thieu_thua_cuoi_cung"))
                        End If
                    End If
                Next

                ' With the "###,###" format a zero total appears as an empty label, not "0".
                lblSo_tien_phai_thu.Text = Format(so_tien_phai_thu, "###,###")
                lblSo_tien_da_thu.Text = Format(so_tien_da_thu, "###,###")
                lblSo_tien_hoan_tra.Text = Format(so_tien_hoan_tra, "###,###")
                lblSo_tien_con_lai.Text = Format(so_tien_con_lai, "###,###")
                lblSo_tien_hoan_tra_cuoi_cung.Text = Format(so_tien_hoan_tra_cuoi_cung, "###,###")
                lblSo_tien_con_lai_cuoi_cung.Text = Format(so_tien_con_lai_cuoi_cung, "###,###")


                ' Shows how many rows are left after the filter, not the size of the table.
                lblSo_SV.Text = dtView.Count
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Order matters: the combos and fee list are filled, default selections are set while Loader
    ''' is still False (so cmbHienThi's change handler does not filter), then the grid and print
    ''' buttons are set up and Loader is turned on.
    ''' </summary>
    Private Sub frmTongHopThuHocPhi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Fill_Combo()
        Load_DanhMucLoaiThuChi_List()
        cmbDot.SelectedIndex = -1
        ' Starts on option 0, rows with a null Thoi_hoc.
        cmbHienThi.SelectedIndex = 0
        cmbOrder.SelectedIndex = 0

        SetUpDataGridView(grdViewTongHop)
        ThietLapHienThiBaoCao(cmdPrint, Nothing)
        TuyBienDonViSuDung()
        ' Set last, so filtering runs only once the form is fully set up.
        Loader = True
    End Sub

    ''' <summary>
    ''' Paints a vertical gradient between the two global background colours over the whole client
    ''' area, and disposes the brush after each paint.
    ''' </summary>
    Private Sub frmTongHopThuHocPhi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim rect As Drawing.Rectangle = New Drawing.Rectangle(0, 0, Me.Width, Me.Height)

        Dim gradientBrush As Drawing.Brush = New Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)

        e.Graphics.FillRectangle(gradientBrush, 0, 0, Me.Width, Me.Height)
        gradientBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Delete is passed to the shared HandleCombo_Delkey helper with this form.
    ''' </summary>
    Private Sub frmTongHopThuHocPhi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Windows.Forms.Keys.Delete) Then
            HandleCombo_Delkey(Me)
        End If
    End Sub
    ''' <summary>
    ''' Copies the "all" box's state to every fee item, ticking or unticking them all at once.
    ''' </summary>
    Private Sub chkAllMon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllKhoanThu.CheckedChanged
        Try
            For i As Integer = 0 To lvKhoanLePhi.Items.Count - 1
                lvKhoanLePhi.Items(i).Checked = chkAllKhoanThu.Checked
            Next
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the financial detail dialog for the student on the current grid row, passing that
    ''' row's ID_sv.
    ''' </summary>
    Private Sub cmdViewChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewChiTiet.Click
        Try
            Dim dtView As DataView = grdViewTongHop.DataSource
            ' The grid is bound to the DataView, so the grid row index is also the index into the
            ' view, in its current sort and filter order.
            Dim dr_index As Integer = grdViewTongHop.CurrentRow.Index
            If dr_index >= 0 Then
                Dim frm As New frmThongTinTaiChinhSinhVien
                frm.ShowDialog(dtView(dr_index)("ID_sv"))
                frm.Dispose()
            Else
                Thongbao("Bạn phải chọn sinh viên để xem")
                Exit Sub
            End If

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Changing the display option only refilters the data already fetched; it does not fetch
    ''' again.
    ''' </summary>
    Private Sub cmbHienThi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHienThi.SelectedIndexChanged
        Try

            LocSinhVien()

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Re-sorts the bound view by code (index 0) or by the name key (index 1) that
    ''' ThemTruongSapXepTheoHoTen created.
    ''' </summary>
    Private Sub cmbOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrder.SelectedIndexChanged
        Try
            Dim dtView As DataView = grdViewTongHop.DataSource
            If dtView IsNot Nothing Then
                Select Case cmbOrder.SelectedIndex
                    Case 0
                        dtView.Sort = "Ma_sv"
                    Case 1
                        dtView.Sort = "Hoten_order"
                End Select
            End If
            ' DataSource is set again to the same view, so with no summary yet it stays Nothing.
            grdViewTongHop.DataSource = dtView
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each keystroke in the search box refilters and recomputes the totals at once.
    ''' </summary>
    Private Sub txtHo_ten_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHo_ten.TextChanged

        Try
            LocSinhVien()

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the summary for the selected programme, classes and ticked fee kinds, either for one
    ''' term or for the whole course, then formats, binds, sorts and filters the grid. With no fee
    ''' kind ticked it only warns and moves focus to the list.
    ''' </summary>
    Private Sub cmdTongHop_LopTinChi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTongHop_LopTinChi.Click
        Try
            Dim objData As New GarviLin.BLL.Business.BienLaiThu_BLL
            Dim dt As DataTable
            Dim ID_he As Integer = HeKhoaKhoaLop1.ID_he
            Dim ID_lop_list As String = HeKhoaKhoaLop1.ID_lop_list
            Dim Hoc_ky As Integer = cmbHoc_ky.SelectedValue
            Dim Nam_hoc As String = cmbNam_hoc.Text
            ' Batch number is the combo index plus one, so with nothing selected (-1) the value
            ' sent is 0.
            Dim Dot As Integer = cmbDot.SelectedIndex + 1
            Dim dtpTuNgay, dtpDenNgay As Date
            Dim lst As String
            Dim DEM As Integer
            Me.Cursor = Cursors.WaitCursor
            lst = "0"

            ' An unchecked date picker is replaced by a fixed bound far outside any real range, so
            ' that end of the period is in effect open.
            If dtpTu_ngay.Checked Then
                dtpTuNgay = dtpTu_ngay.Value
            Else
                dtpTuNgay = CDate("1/1/1990")
            End If
            If dtpDen_ngay.Checked Then
                dtpDenNgay = dtpDen_ngay.Value
            Else
                dtpDenNgay = CDate("1/1/9999")
            End If

            ' Builds a comma list of ticked IDs after a leading "0", e.g. items 12 and 15 ticked
            ' give "0,12,15". The "0" is also the marker that nothing was ticked.
            For DEM = 0 To lvKhoanLePhi.Items.Count - 1
                If lvKhoanLePhi.Items.Item(DEM).Checked = True Then
                    lst = lst & "," & lvKhoanLePhi.Items.Item(DEM).Name
                End If
            Next

            If lst <> "0" Then
                ' The term query also takes the programme, term, year and batch; the whole-course
                ' query takes only classes, fee kinds and dates.
                If radTheo_ky.Checked Then

                    dt = objData.TongHop_No_LePhi_TrongKy(ID_he, ID_lop_list, Hoc_ky, Nam_hoc, Dot, lst, dtpTuNgay, dtpDenNgay)
                    FormatDataViewTheoKy()
                Else
                    dt = objData.TongHop_No_LePhi_ToanKhoa(ID_lop_list, lst, dtpTuNgay, dtpDenNgay)
                    FormatDataViewTheoToanKhoa()
                End If
                ' The kind is recorded only after a successful fetch. If the query throws, mTheoKy
                ' keeps the kind of the table already on the grid.
                mTheoKy = radTheo_ky.Checked

                ' The columns are rebuilt before binding so that the new table's fields fill the
                ' layout for its kind. The table's DefaultView is the view that every later
                ' filter, sort, print and export reads.
                grdViewTongHop.DataSource = dt.DefaultView
                ' The name key and sort are applied before LocSinhVien, so the first filtered view
                ' already follows cmbOrder.
                ThemTruongSapXepTheoHoTen()
                LocSinhVien()
                Me.Cursor = Cursors.Default
                Thongbao("Đã tổng hợp xong !")
            Else
                Me.Cursor = Cursors.Default
                Thongbao("Bạn phải lựa chọn loại lệ phí để tổng hợp !")
                lvKhoanLePhi.Focus()
                Exit Sub
            End If


        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the SMS dialog with a default title and a message that has the [Thieu_thua]
    ''' placeholder and a due date five days from now, handing it the rows now visible on the grid.
    ''' </summary>
    Private Sub cmdSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSMS.Click
        Try
            Dim frm As New GarviLin.UniLibrary.frmSendSMS
            Dim dtView As DataView

            dtView = grdViewTongHop.DataSource
            frm.Tieu_de_mac_dinh = "Phòng Tài chính thông báo nợ học phí"
            frm.Noi_dung_mac_dinh = "Bạn đang còn nợ học phí với số tiền là [Thieu_thua], Bạn phải nộp trước ngày " & Now.AddDays(5).ToShortDateString
            frm.UserName = gobjUser.UserName
            If dtView IsNot Nothing Then
                ' A copy of the table with the grid's filter reapplied gives the dialog its own
                ' data showing the same rows, so the dialog cannot change the grid's view. The
                ' grid's sort is not carried over.
                Dim dt As DataTable = dtView.Table.Copy()
                dt.DefaultView.RowFilter = dtView.RowFilter
                frm.ShowDialog(dt.DefaultView)
                frm.Dispose()
            Else
                Thongbao("Không có sinh viên nào để gửi tin nhắn, bạn hãy tổng hợp dữ liệu trước khi gửi !")
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Merges a tuition summary with a training-fund summary into a new table keyed by ID_sv. Each
    ''' source's amounts are kept in their own columns, while the shared columns hold the sum of
    ''' both. On an exception the message is shown and the function returns Nothing.
    ''' </summary>
    Public Function TongHopHocPhiVaKinhPhiDaoTao(ByVal dtTongHopHocPhi As DataTable, ByVal dtTongHopKinhPhiDT As DataTable) As DataTable

        Try
            ' Working on a copy leaves the caller's tuition table unchanged. The copy keeps the
            ' row order, so index i below refers to the same student in both tables.
            Dim dt As DataTable = dtTongHopHocPhi.Copy
            Dim da_insert As Boolean = False
            ' Eight Double columns, four for each source: amount due, amount paid, previous-term
            ' balance and final balance.
            dt.Columns.Add("so_tien_nop_hoc_phi", GetType(System.Double))
            dt.Columns.Add("So_tien_da_nop_hoc_phi", GetType(System.Double))
            dt.Columns.Add("Thieu_thua_hoc_phi", GetType(System.Double))
            dt.Columns.Add("Thieu_thua_cuoi_cung_hoc_phi", GetType(System.Double))
            dt.Columns.Add("So_tien_nop_kinh_phi_dt", GetType(System.Double))
            dt.Columns.Add("So_tien_da_nop_kinh_phi_dt", GetType(System.Double))
            dt.Columns.Add("Thieu_thua_kinh_phi_dt", GetType(System.Double))
            dt.Columns.Add("Thieu_thua_cuoi_cung_kinh_phi_dt", GetType(System.Double))
            ' The tuition part of each row is filled by position. Note that the tuition "balance"
            ' column takes the previous-term balance, not Thieu_thua.
            For i As Integer = 0 To dtTongHopHocPhi.Rows.Count - 1
                dt.Rows(i)("So_tien_nop_hoc_phi") = dtTongHopHocPhi.Rows(i)("so_tien_nop")
                dt.Rows(i)("So_tien_da_nop_hoc_phi") = dtTongHopHocPhi.Rows(i)("So_tien_da_nop")
                dt.Rows(i)("Thieu_thua_hoc_phi") = dtTongHopHocPhi.Rows(i)("Thieu_thua_ky_truoc")
                dt.Rows(i)("Thieu_thua_cuoi_cung_hoc_phi") = dtTongHopHocPhi.Rows(i)("Thieu_thua_cuoi_cung")

            Next
            ' For each fund row, every row of the merged table is scanned for the same ID_sv. The
            ' loop does not stop at the first match, so duplicate IDs in the merged table each
            ' receive the fund amounts.
            For j = 0 To dtTongHopKinhPhiDT.Rows.Count - 1
                da_insert = False

                ' dt.Rows.Count is read again on each pass, so rows appended for earlier fund rows
                ' are searched too. A later fund row with the same ID_sv adds into that appended
                ' row.
                For i = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("ID_sv") = dtTongHopKinhPhiDT.Rows(j)("ID_sv") Then
                        dt.Rows(i)("So_tien_nop_kinh_phi_dt") = dtTongHopKinhPhiDT.Rows(j)("so_tien_nop")
                        dt.Rows(i)("So_tien_da_nop_kinh_phi_dt") = dtTongHopKinhPhiDT.Rows(j)("So_tien_da_nop")
                        dt.Rows(i)("Thieu_thua_kinh_phi_dt") = dtTongHopKinhPhiDT.Rows(j)("Thieu_thua_ky_truoc")
                        dt.Rows(i)("Thieu_thua_cuoi_cung_kinh_phi_dt") = dtTongHopKinhPhiDT.Rows(j)("Thieu_thua_cuoi_cung")
                        ' Each shared amount is added only when the fund value is not empty. An
                        ' empty tuition value is set to 0 first so the addition does not fail on
                        ' DBNull. Example: tuition due 3,000,000 and fund due 500,000 give
                        ' so_tien_nop 3,500,000.
                        If dtTongHopKinhPhiDT.Rows(j)("so_tien_nop").ToString <> "" Then
                            If dt.Rows(i)("so_tien_nop").ToString = "" Then
                                dt.Rows(i)("so_tien_nop") = 0
                            End If
                            dt.Rows(i)("so_tien_nop") += dtTongHopKinhPhiDT.Rows(j)("so_tien_nop")
                        End If
                        If dtTongHopKinhPhiDT.Rows(j)("So_tien_da_nop").ToString <> "" Then
                            If dt.Rows(i)("So_tien_da_nop").ToString = "" Then
                                dt.Rows(i)("So_tien_da_nop") = 0
                            End If
                            dt.Rows(i)("So_tien_da_nop") += dtTongHopKinhPhiDT.Rows(j)("So_tien_da_nop")
                        End If

                        If dtTongHopKinhPhiDT.Rows(j)("Thieu_thua").ToString <> "" Then
                            If dt.Rows(i)("Thieu_thua").ToString = "" Then
                                dt.Rows(i)("Thieu_thua") = 0
                            End If
                            dt.Rows(i)("Thieu_thua") += dtTongHopKinhPhiDT.Rows(j)("Thieu_thua")
                        End If

                        If dtTongHopKinhPhiDT.Rows(j)("Thieu_thua_cuoi_cung").ToString <> "" Then
                            If dt.Rows(i)("Thieu_thua_cuoi_cung").ToString = "" Then
                                dt.Rows(i)("Thieu_thua_cuoi_cung") = 0
                            End If
                            dt.Rows(i)("Thieu_thua_cuoi_cung") += dtTongHopKinhPhiDT.Rows(j)("Thieu_thua_cuoi_cung")
                        End If
                        ' Empty split balances become 0 here so the sum below always has two
                        ' numbers to add.
                        If dt.Rows(i)("Thieu_thua_hoc_phi").ToString = "" Then
                            dt.Rows(i)("Thieu_thua_hoc_phi") = 0
                        End If
                        If dt.Rows(i)("Thieu_thua_kinh_phi_dt").ToString = "" Then
                            dt.Rows(i)("Thieu_thua_kinh_phi_dt") = 0
                        End If
                        ' The merged previous-term balance is rebuilt from the two split balances
                        ' rather than added to, so repeated matches do not count it twice.
                        dt.Rows(i)("Thieu_thua_ky_truoc") = dt.Rows(i)("Thieu_thua_hoc_phi") + dt.Rows(i)("Thieu_thua_kinh_phi_dt")
                        da_insert = True
                    End If
                Next
                ' A fund-only student gets a new row with the identity fields and the fund
                ' amounts. The tuition split columns stay null, and Ngay_sinh and Thoi_hoc are not
                ' copied.
                If Not da_insert Then
                    Dim dr As DataRow = dt.NewRow
                    dr("ID_sv") = dtTongHopKinhPhiDT.Rows(j)("ID_sv")
                    dr("Ma_sv") = dtTongHopKinhPhiDT.Rows(j)("Ma_sv")
                    dr("Ho_ten") = dtTongHopKinhPhiDT.Rows(j)("Ho_ten")
                    dr("Ten_lop") = dtTongHopKinhPhiDT.Rows(j)("Ten_lop")

                    dr("So_tien_nop_kinh_phi_dt") = dtTongHopKinhPhiDT.Rows(j)("so_tien_nop")
                    dr("So_tien_da_nop_kinh_phi_dt") = dtTongHopKinhPhiDT.Rows(j)("So_tien_da_nop")
                    dr("Thieu_thua_kinh_phi_dt") = dtTongHopKinhPhiDT.Rows(j)("Thieu_thua_ky_truoc")


                    ' Column lookups by name in a DataTable ignore case when the name is unique,
                    ' so "So_tien_nop" here and "so_tien_nop" below refer to the same column.
                    dr("So_tien_nop") = dtTongHopKinhPhiDT.Rows(j)("so_tien_nop")
                    dr("So_tien_da_nop") = dtTongHopKinhPhiDT.Rows(j)("So_tien_da_nop")
                    dr("Thieu_thua") = dtTongHopKinhPhiDT.Rows(j)("Thieu_thua")
                    dr("Thieu_thua_cuoi_cung_kinh_phi_dt") = dtTongHopKinhPhiDT.Rows(j)("Thieu_thua_cuoi_cung")
                    If dtTongHopKinhPhiDT.Rows(j)("so_tien_nop").ToString <> "" Then
                        dr("so_tien_nop") = dtTongHopKinhPhiDT.Rows(j)("so_tien_nop")
                    End If
                    If dtTongHopKinhPhiDT.Rows(j)("So_tien_da_nop").ToString <> "" Then
                        dr("So_tien_da_nop") = dtTongHopKinhPhiDT.Rows(j)("So_tien_da_nop")
                    End If
                    If dtTongHopKinhPhiDT.Rows(j)("Thieu_thua_cuoi_cung").ToString <> "" Then
                        dr("Thieu_thua_cuoi_cung") = dtTongHopKinhPhiDT.Rows(j)("Thieu_thua_cuoi_cung")
                    End If
                    dt.Rows.Add(dr)
                End If
            Next
            ' AcceptChanges marks all edits and added rows as unchanged, so the result looks
            ' freshly loaded to whoever uses it.
            dt.AcceptChanges()
            Return dt
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Prints the per-student list for the ticked fee kinds, with the report layout chosen by the
    ''' summary's kind. The caption lists the ticked fee names. With no summary on the grid, reading
    ''' the view's table throws and the catch shows the message.
    ''' </summary>
    Private Sub cmdBaoCaoChiTietSinhVien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBaoCaoChiTietSinhVien.Click
        Try
            Dim frm As frmReportView
            Dim ReportName, ReportCaption, ReportTitleDonVi, ReportSubTitleDonVi As String

            ReportName = ""
            ReportCaption = ""
            ReportTitleDonVi = ""
            ReportSubTitleDonVi = ""

            ReportName = "BÁO CÁO DANH SÁCH LỆ PHÍ HỌC KỲ " & cmbHoc_ky.Text & " NĂM HỌC " & cmbNam_hoc.Text
            ReportTitleDonVi = HeKhoaKhoaLop1.Tieu_de
            ' Joins the ticked fee names with "; " and then removes the trailing separator, e.g.
            ' "A; B; " becomes "A; B".
            For i As Integer = 0 To lvKhoanLePhi.Items.Count - 1
                If lvKhoanLePhi.Items(i).Checked Then
                    ReportCaption += lvKhoanLePhi.Items(i).Text & "; "
                End If
            Next

            If ReportCaption <> "" Then
                ReportCaption = Mid(ReportCaption, 1, ReportCaption.Length - 2)
            End If
            frm = New frmReportView
            ' A copy of the grid's view (same filter) sorted by class, so the grid keeps the order of cmbOrder.
            Dim dtView As New DataView(CType(grdViewTongHop.DataSource, DataView).Table, CType(grdViewTongHop.DataSource, DataView).RowFilter, "Ten_lop", DataViewRowState.CurrentRows)
            ' mTheoKy, not the radio button, picks the layout, so it matches the fields of the
            ' table on the grid.
            If mTheoKy Then
                frm.ShowDialog("DanhSachTongHopHocPhiChiTietSinhVien", dtView, ReportName, ReportCaption, ReportTitleDonVi, "", False)
            Else
                frm.ShowDialog("DanhSachTongHopHocPhiChiTietSinhVienToanKhoa", dtView, ReportName, ReportCaption, ReportTitleDonVi, "", False)
            End If
            frm.Dispose()

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the per-student report but with the class summary layouts; the caption lists
    ''' the ticked fee names and the rows are sorted by class.
    ''' </summary>
    Private Sub cmdBaoCaoTongHopTheoLop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBaoCaoTongHopTheoLop.Click
        Try
            Dim frm As frmReportView
            Dim ReportName, ReportCaption, ReportTitleDonVi, ReportSubTitleDonVi As String

            ReportName = ""
            ReportCaption = ""
            ReportTitleDonVi = ""
            ReportSubTitleDonVi = ""

            ReportName = "BÁO CÁO TỔNG HỢP LỆ PHÍ HỌC KỲ " & cmbHoc_ky.Text & " NĂM HỌC " & cmbNam_hoc.Text
            ReportTitleDonVi = HeKhoaKhoaLop1.Tieu_de
            For i As Integer = 0 To lvKhoanLePhi.Items.Count - 1
                If lvKhoanLePhi.Items(i).Checked Then
                    ReportCaption += lvKhoanLePhi.Items(i).Text & "; "
                End If
            Next

            If ReportCaption <> "" Then
                ReportCaption = Mid(ReportCaption, 1, ReportCaption.Length - 2)
            End If
            frm = New frmReportView
            ' A copy of the grid's view (same filter) sorted by class, so the grid keeps the order of cmbOrder.
            Dim dtView As New DataView(CType(grdViewTongHop.DataSource, DataView).Table, CType(grdViewTongHop.DataSource, DataView).RowFilter, "Ten_lop", DataViewRowState.CurrentRows)
            If mTheoKy Then
                frm.ShowDialog("DanhSachTongHopTheoLop", dtView, ReportName, ReportCaption, ReportTitleDonVi, "", False)
            Else
                frm.ShowDialog("DanhSachTongHopTheoLopToanKhoa", dtView, ReportName, ReportCaption, ReportTitleDonVi, "", False)
            End If
            frm.Dispose()

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the fee collection summary for the grid's current view. The subtitle names the date
    ''' range when a date is ticked, or otherwise the term and year, or "to today" for a
    ''' whole-course summary.
    ''' </summary>
    Private Sub cmdBaoCaoTongHopNopLePhi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBaoCaoTongHopNopLePhi.Click
        Try
            Dim frm As frmReportView
            Dim ReportName, ReportCaption, ReportTitleDonVi, ReportSubTitleDonVi As String

            ReportName = ""
            ReportCaption = ""
            ReportTitleDonVi = ""
            ReportSubTitleDonVi = ""

            ReportName = "BẢNG TỔNG HỢP TÌNH HÌNH THU NỘP LỆ PHÍ "
            ' Example: only the end date ticked gives " đến ngày …", and Trim removes the leading
            ' space.
            If dtpTu_ngay.Checked Or dtpDen_ngay.Checked Then
                ' Only the ticked dates are named.
                ReportSubTitleDonVi = Trim(If(dtpTu_ngay.Checked, "Từ ngày " + dtpTu_ngay.Text, "") + If(dtpDen_ngay.Checked, " đến ngày " + dtpDen_ngay.Text, ""))
            Else
                If mTheoKy Then
                    ReportSubTitleDonVi = "HỌC KỲ " + cmbHoc_ky.Text + " NĂM HỌC " + cmbNam_hoc.Text
                Else
                    ReportSubTitleDonVi = "TOÀN KHÓA TÍNH ĐẾN NGÀY " & Now.ToShortDateString().ToString
                End If
            End If

            ReportTitleDonVi = HeKhoaKhoaLop1.Tieu_de
            ' The title ends with the chosen display option in upper case, so the print names the
            ' filter that produced its rows.
            ReportName += cmbHienThi.Text.ToUpper
            frm = New frmReportView
            ' Unlike the per-student and class reports, this one gets the grid's own view, so it
            ' prints in the grid's current sort.
            Dim dtView As DataView = grdViewTongHop.DataSource
            frm.ShowDialog("DanhSachTongHopTheoNopHocPhi", dtView, ReportName, ReportSubTitleDonVi, ReportTitleDonVi, "", False)
            frm.Dispose()

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same subtitle and title rules as the collection summary but with a different report layout;
    ''' its button is shown only for one unit code.
    ''' </summary>
    Private Sub cmdBaoCaoLapThuHocPhi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBaoCaoLapThuHocPhi.Click
        Try
            Dim frm As frmReportView
            Dim ReportName, ReportCaption, ReportTitleDonVi, ReportSubTitleDonVi As String

            ReportName = ""
            ReportCaption = ""
            ReportTitleDonVi = ""
            ReportSubTitleDonVi = ""

            ReportName = "BẢNG TỔNG HỢP TÌNH HÌNH THU NỘP LỆ PHÍ "
            If dtpTu_ngay.Checked Or dtpDen_ngay.Checked Then
                ' Only the ticked dates are named.
                ReportSubTitleDonVi = Trim(If(dtpTu_ngay.Checked, "Từ ngày " + dtpTu_ngay.Text, "") + If(dtpDen_ngay.Checked, " đến ngày " + dtpDen_ngay.Text, ""))
            Else
                If mTheoKy Then
                    ReportSubTitleDonVi = "HỌC KỲ " + cmbHoc_ky.Text + " NĂM HỌC " + cmbNam_hoc.Text
                Else
                    ReportSubTitleDonVi = "TOÀN KHÓA TÍNH ĐẾN NGÀY " & Now.ToShortDateString().ToString
                End If
            End If

            ReportTitleDonVi = HeKhoaKhoaLop1.Tieu_de
            ReportName += cmbHienThi.Text.ToUpper
            frm = New frmReportView
            Dim dtView As DataView = grdViewTongHop.DataSource
            frm.ShowDialog("DanhSachTongHopTheoNopLePhiLapThu", dtView, ReportName, ReportSubTitleDonVi, ReportTitleDonVi, "", False)
            frm.Dispose()

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the financial completion confirmation for the student on the current cell's row,
    ''' using a one-row table.
    ''' </summary>
    Private Sub cmdPrintHoanhThanhCaNhan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintHoanhThanhCaNhan.Click
        Try
            If grdViewTongHop.DataSource IsNot Nothing Then
                Dim frm As frmReportView
                Dim ReportName, ReportCaption, ReportTitleDonVi, ReportSubTitleDonVi As String
                Dim dRow As DataRow

                ReportName = ""
                ReportCaption = ""
                ReportTitleDonVi = ""
                ReportSubTitleDonVi = ""
                Dim dt As DataTable

                ReportName = "GIẤY XÁC NHẬN HOÀN THÀNH NGHĨA VỤ TÀI CHÍNH"

                frm = New frmReportView
                Dim dtView As DataView = grdViewTongHop.DataSource
                ' The row index comes from the current cell and matches the view index because the
                ' grid is bound to that view.
                Dim index As Integer = grdViewTongHop.CurrentCell.RowIndex
                If index >= 0 Then
                    ' Clone copies only the columns, and ItemArray copies the values, so the
                    ' report receives just this student's row.
                    dt = dtView.Table.Clone
                    dRow = dt.NewRow
                    dRow.ItemArray = dtView(index).Row.ItemArray
                    dt.Rows.Add(dRow)
                    dt.AcceptChanges()
                    ' The last argument is False here, while the bulk print below passes True.
                    frm.ShowDialog("GiayXacNhanHoanThanhNghiaVuTaiChinh", dt, ReportName, ReportCaption, ReportTitleDonVi, "", False)
                    frm.Dispose()
                Else
                    Thongbao("Bạn hãy chọn 1 sinh viên để in giấy xác nhận")
                End If
            Else
                Thongbao("Bạn hãy tổng hợp dữ liệu để in giấy xác nhận")
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' After a Yes, prints one confirmation per visible row, each from its own one-row table, using
    ''' a single report form for all of them.
    ''' </summary>
    Private Sub cmdPrintHoanThanhToanBo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintHoanThanhToanBo.Click
        Try
            Try
                If Thongbao("Chắc chắn bạn có muốn in toàn bộ danh sách sinh viên này không ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                    If grdViewTongHop.DataSource IsNot Nothing Then
                        Dim frm As frmReportView
                        Dim ReportName, ReportCaption, ReportTitleDonVi, ReportSubTitleDonVi As String
                        Dim dRow As DataRow

                        ReportName = ""
                        ReportCaption = ""
                        ReportTitleDonVi = ""
                        ReportSubTitleDonVi = ""
                        Dim dt As DataTable

                        ReportName = "GIẤY XÁC NHẬN HOÀN THÀNH NGHĨA VỤ TÀI CHÍNH"

                        frm = New frmReportView
                        Dim dtView As DataView = grdViewTongHop.DataSource

                        ' Walks the filtered view, so only the rows the grid shows are printed, in
                        ' the grid's order.
                        For i As Integer = 0 To dtView.Count - 1
                            dt = dtView.Table.Clone
                            dRow = dt.NewRow
                            dRow.ItemArray = dtView(i).Row.ItemArray
                            dt.Rows.Add(dRow)
                            dt.AcceptChanges()
                            ' A new table is built for each student so that each print contains
                            ' exactly one row.
                            frm.ShowDialog("GiayXacNhanHoanThanhNghiaVuTaiChinh", dt, ReportName, ReportCaption, ReportTitleDonVi, "", True)
                        Next
                        frm.Dispose()
                        ' The count reported is the number of visible rows.
                        Thongbao("Đã in giấy xác nhận cho " + dtView.Count.ToString + " sinh viên thành công !")
                    Else
                        Thongbao("Bạn hãy tổng hợp dữ liệu để in giấy xác nhận")
                    End If
                End If
            Catch ex As Exception
                Thongbao(ex.Message)
            End Try
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid itself, not the underlying view, after checking that a summary has been
    ''' bound.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            If grdViewTongHop.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !")
                Exit Sub
            End If
            Dim obj As New GarviLin.UniLibrary.ExportToExcel
            obj.ExportFromDataGridViewToExcel(grdViewTongHop, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form; any error while closing is shown as a message rather than raised.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
End Class
