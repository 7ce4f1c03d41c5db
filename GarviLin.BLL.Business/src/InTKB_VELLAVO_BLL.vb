' Loads the credit classes of one registration term, their scheduled events and the other teacher,
' room and class events, and lays them out on day-by-period grids so that a timetable report with
' one row per class can be built. The constructor does all loading in a fixed order: class list,
' term dates, system parameters, teacher and room lists, scheduled events (which FillData_TKB
' places on the grids), and then the three kinds of other events. Each grid cell holds an index
' into sks when its Loai_sk is LICH_HOC, or into the matching other-event list for the types the
' Doc_sk_ methods set. Baocao_TKB_Lop then turns each class entry into a report row, using
' Thoi_gian_hoc_TKB and Thu_TKB to read the grids back as text.
Imports GarviLin.Entity
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class InTKB_VELLAVO_BLL
    ''' <summary>
    ''' _Dot, _Hoc_ky, _Nam_hoc, _Tu_ngay and _Den_ngay come from the first row of the term list and
    ''' keep their default values when that list is empty.
    ''' </summary>
    Private _Ky_dang_ky, _Dot, _Hoc_ky As Integer
    Private _Nam_hoc As String
    Private _Tu_ngay, _Den_ngay As Date
    ''' <summary>
    ''' Scheduled events in load order; the teacher, room and class grids store positions in this
    ''' list, so its order must stay fixed once FillData_TKB has run.
    ''' </summary>
    Private sks As Sukiens
    Private lpstkb As LopTinChi_BLL
    Private gvs As GiaoVien_BLL
    Private phs As PhongHoc_BLL
    ''' <summary>
    ''' Other events for teachers, rooms and classes; a grid cell points into one of these lists
    ''' when the matching Doc_sk_ method has set its Loai_sk to GIAO_VIEN, PHONG_HOC or LK_LOP.
    ''' </summary>
    Private sk_gv_tkb As SukienKhacs
    Private sk_ph_tkb As SukienKhacs
    Private sk_lp_tkb As SukienKhacs
    ''' <summary>
    ''' One LopTinChi per distinct combination of class ID and date range, in the order first met in
    ''' the class query; report rows and the idx_lop column use these positions.
    ''' </summary>
    Private aLops_TKB As New ArrayList

    ''' <summary>
    ''' Everything is loaded here, and later steps depend on earlier ones, so the order of the calls
    ''' below matters.
    ''' </summary>
    Public Sub New(ByVal Ky_dang_ky As Integer)
        Dim lknls As New LopTinChiNienChe_BLL
        Dim dbs As New LopTinChi_DAL
        Me.lpstkb = New LopTinChi_BLL

        Dim dtb As DataTable = dbs.Load_LopTinChi_VELLAVO_List_TKB(Ky_dang_ky)

        ' The planning list is loaded once and narrowed for each class with RowFilter, so no extra
        ' query is run per class.
        Dim dv As DataView = lknls.Load_KeHoach_LopNienCheTinChi_List(Ky_dang_ky).DefaultView
        For i As Integer = 0 To dtb.Rows.Count - 1
            Dim lps As New LopTinChi(EnumNConst.Ngay_tuan, EnumNConst.So_tiet_ngay)
            lps.ID_lop_tc = dtb.Rows(i)("ID_lop_tc")
            lps.ID_lop_lt = dtb.Rows(i)("ID_lop_lt")
            lps.Ky_hieu_lop_tc = dtb.Rows(i)("Ky_hieu_lop_tc").ToString
            lps.Ky_hieu = dtb.Rows(i)("Ky_hieu").ToString
            lps.Ten_mon = dtb.Rows(i)("Ten_mon").ToString
            lps.ID_mon_tc = CInt(dtb.Rows(i)("ID_mon_tc").ToString)
            ' ToString of a DBNull is an empty string, so each guarded column leaves the property
            ' at its default when the column is null, while the unguarded CInt and CDate
            ' conversions need the column to hold a value.
            If dtb.Rows(i)("So_sv_min").ToString <> "" Then
                lps.So_sv_min = CInt(dtb.Rows(i)("So_sv_min").ToString)
            End If
            If dtb.Rows(i)("So_sv_max").ToString <> "" Then
                lps.So_sv_max = CInt(dtb.Rows(i)("So_sv_max").ToString)
            End If
            If dtb.Rows(i)("So_tin_chi").ToString <> "" Then
                lps.So_tin_chi = CInt(dtb.Rows(i)("So_tin_chi").ToString)
            End If
            If dtb.Rows(i)("So_tiet_tuan").ToString <> "" Then
                lps.So_tiet_tuan = CInt(dtb.Rows(i)("So_tiet_tuan").ToString)
            End If
            If dtb.Rows(i)("Ly_thuyet").ToString <> "" Then
                lps.Ly_thuyet = CInt(dtb.Rows(i)("Ly_thuyet").ToString)
            End If
            If dtb.Rows(i)("Thuc_hanh").ToString <> "" Then
                lps.Thuc_hanh = CInt(dtb.Rows(i)("Thuc_hanh").ToString)
            End If
            If dtb.Rows(i)("Bai_tap").ToString <> "" Then
                lps.Bai_tap = CInt(dtb.Rows(i)("Bai_tap").ToString)
            End If
            If dtb.Rows(i)("Bai_tap_lon").ToString <> "" Then
                lps.Bai_tap_lon = CInt(dtb.Rows(i)("Bai_tap_lon").ToString)
            End If

            If dtb.Rows(i)("STT_lop").ToString <> "" Then
                lps.STT_lop = CInt(dtb.Rows(i)("STT_lop").ToString)
            End If
            If dtb.Rows(i)("STT_lop_lt").ToString <> "" Then
                lps.STT_lop_lt = CInt(dtb.Rows(i)("STT_lop_lt").ToString)
            End If
            If dtb.Rows(i)("Ca_hoc").ToString <> "" Then
                lps.Ca_hoc = CInt(dtb.Rows(i)("Ca_hoc").ToString)
            End If
            lps.Ten_ca_hoc = dtb.Rows(i)("Ten_ca").ToString
            lps.Tu_ngay = CDate(dtb.Rows(i)("Tu_ngay_sk"))
            lps.Den_ngay = CDate(dtb.Rows(i)("Den_ngay_sk"))
            lps.Ten_phong = dtb.Rows(i)("Ten_phong").ToString

            lps.ID_cb = CInt(dtb.Rows(i)("ID_cb").ToString)
            lps.Ma_cb = dtb.Rows(i)("Ma_cb").ToString
            lps.Ho_ten_gv = dtb.Rows(i)("Ho_ten").ToString
            lps.Chuc_danh = dtb.Rows(i)("Chuc_danh").ToString
            lps.Nhom_dang_ky = dtb.Rows(i)("Nhom_dang_ky").ToString
            lps.ID_he = CInt(dtb.Rows(i)("ID_he").ToString)
            lps.Ten_he = dtb.Rows(i)("Ten_he").ToString
            lps.Khoa_hoc = CInt(dtb.Rows(i)("Khoa_hoc").ToString)
            lps.ID_khoa = CInt(dtb.Rows(i)("ID_khoa").ToString)
            lps.Ten_khoa = dtb.Rows(i)("Ten_khoa").ToString
            lps.ID_nganh = CInt(dtb.Rows(i)("ID_nganh").ToString)
            lps.Ten_nganh = dtb.Rows(i)("Ten_nganh").ToString
            lps.ID_chuyen_nganh = CInt(dtb.Rows(i)("ID_chuyen_nganh").ToString)
            lps.Chuyen_nganh = dtb.Rows(i)("Chuyen_nganh").ToString
            lps.ID_BM = CInt(dtb.Rows(i)("ID_BM").ToString)
            lps.ID_phong = CInt(dtb.Rows(i)("ID_phong").ToString)
            If dtb.Rows(i)("BT").ToString <> "" Then
                lps.BT = CBool(dtb.Rows(i)("BT"))
            End If

            ' Collects the linked IDs as text with a trailing separator; matches 5 and 9 give "5,
            ' 9, ".
            dv.RowFilter = "ID_lop_tc=" & lps.ID_lop_tc.ToString
            For k As Integer = 0 To dv.Count - 1
                lps.ID_lop_nc_list += dv(k)("ID_lop_nc").ToString & ", "
            Next

            ' Rows with the same class ID and the same dates collapse into the first one, while
            ' the same class with a second date range becomes a separate entry.
            Dim idx As Integer = Tim_chi_so_lop_tkb(lps.ID_lop_tc, lps.Tu_ngay, lps.Den_ngay)
            If idx < 0 Then
                aLops_TKB.Add(lps)
            End If
        Next
        ' Must be set before Read_from_sukien, because its event query reads _Ky_dang_ky.
        Me._Ky_dang_ky = Ky_dang_ky

        Dim mtcdbs As New GarviLin.DAL.DBManager.MonTinChi_DAL
        ' Read_from_sukien depends on TKB_theo_giai_doan and FillData_TKB depends on So_tiet_ngay,
        ' and both read these parameters only after this call.
        EnumNConst.Doc_tham_so_he_thong()

        Dim dtb_hkdk As DataTable = mtcdbs.Load_tkbHocKyDangKy_List(Ky_dang_ky)
        If dtb_hkdk.Rows.Count > 0 Then
            _Dot = dtb_hkdk.Rows(0)("Dot")
            _Hoc_ky = dtb_hkdk.Rows(0)("Hoc_ky")
            _Nam_hoc = dtb_hkdk.Rows(0)("Nam_hoc")
            _Tu_ngay = CDate(dtb_hkdk.Rows(0)("Tu_ngay"))
            _Den_ngay = CDate(dtb_hkdk.Rows(0)("Den_ngay"))
        End If

        ' Both lists must exist before Read_from_sukien, because FillData_TKB looks up teachers
        ' and rooms in them.
        Me.gvs = New GiaoVien_BLL
        Me.phs = New PhongHoc_BLL

        Me.sks = New Sukiens()
        Me.Read_from_sukien(True)

        ' These run after the scheduled events have been placed. Where they share a cell, they
        ' overwrite its index and set Loai_sk, so Thoi_gian_hoc_TKB and Thu_TKB then skip that
        ' cell.
        Doc_sk_gv_tkb()
        Doc_sk_lop_tkb()
        Doc_sk_phong_tkb()
    End Sub

    ''' <summary>
    ''' Returns the first entry with this class ID whatever its dates, or -1 if there is none; a
    ''' class split into two date ranges only ever matches its first entry here.
    ''' </summary>
    Function Tim_chi_so(ByVal ID_lop As Integer) As Integer
        For i As Integer = 0 To Me.aLops_TKB.Count - 1
            Dim _lop As LopTinChi = Me.aLops_TKB(i)
            If _lop.ID_lop_tc = ID_lop Then _
                Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns the entry whose class ID, start date and end date all match exactly, or -1; the
    ''' constructor uses it to drop duplicate rows and FillData_TKB uses it to place events.
    ''' </summary>
    Function Tim_chi_so_lop_tkb(ByVal ID_lop As Integer, _
                                ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As Integer
        For i As Integer = 0 To aLops_TKB.Count - 1
            Dim _lop As LopTinChi = Me.aLops_TKB(i)
            If _lop.ID_lop_tc = ID_lop And _lop.Tu_ngay = Tu_ngay And _lop.Den_ngay = Den_ngay Then _
                Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Turns each event row of the term into a Su_kien, appends it to sks and then places the whole
    ''' list on the grids; sks is not cleared first.
    ''' </summary>
    Private Sub Read_from_sukien(Optional ByVal In_TKB As Boolean = False)
        Try
            Dim dbs As New GarviLin.DAL.DBManager.Scheduling_DLL
            Dim dtbKHMT As DataTable = dbs.SuKiensTinChi_Read_from_sukien(Me._Ky_dang_ky)
            For i As Integer = 0 To dtbKHMT.Rows.Count - 1
                Dim r As DataRow = dtbKHMT.Rows(i)

                Dim sk As New Su_kien
                sk.ID = CLng(r("ID"))
                sk.ID_lop_tc = CInt(r("ID_lop_tc"))
                sk.ID_mon = CInt(r("ID_mon"))
                sk.ID_bm = CInt(r("ID_bm"))
                sk.ID_phong = CInt(r("ID_phong").ToString)
                sk.ID_cb = CInt(r("ID_cb").ToString)
                sk.So_tiet = CInt(r("So_tiet"))
                sk.Ten = r("Ten").ToString
                sk.Ma_can_bo = r("Ma_cb").ToString
                sk.Hoten = r("Ho_ten").ToString
                ' A class row with ID_lop_lt 0 gets the _LT suffix, any other gets _TH plus its
                ' own number; symbol X with STT_lop 2 and STT_lop_lt 1 gives "X.2_TH.1".
                If r("ID_lop_lt") = 0 Then
                    sk.Ten_lop = r("Ky_hieu_lop_tc") + "." + r("STT_lop").ToString + "_LT"
                Else
                    sk.Ten_lop = r("Ky_hieu_lop_tc") + "." + r("STT_lop").ToString + "_TH" + "." + r("STT_lop_lt").ToString
                End If
                sk.Ky_hieu = r("Ky_hieu").ToString  'ky hieu chi muc con mon hoc
                sk.Ten_mon = r("Ten_mon").ToString
                ' Room number and building name are joined with no separator.
                sk.Ten_phong = r("So_phong").ToString + r("Ten_nha").ToString

                ' A null week setting counts as every week.
                If r("Tuan_chan_le").ToString <> "" Then
                    sk.Tuan_chan_le = CInt(r("Tuan_chan_le"))
                Else
                    sk.Tuan_chan_le = EnumNConst.eTuan.ALL
                End If
                sk.Ca_hoc = CType(CInt(r("Ca_hoc")), EnumNConst.eCA_HOC)
                sk.Thu = CType(CInt(r("Thu")), EnumNConst.eTHU)
                sk.Tiet = CInt(r("Tiet"))
                sk.Loai_tiet = CInt(r("Loai_tiet"))
                sk.Da_xep_lich = CBool(r("Da_xep_lich"))

                ' có thể tối ưu chỗ này
                sk.Tu_ngay = CDate(r("Tu_ngay"))
                sk.Den_ngay = CDate(r("Den_ngay"))
                ' In phase mode, non-null event dates replace the general ones. The round trip
                ' through ToShortDateString drops the time of day, and FillData_TKB compares dates
                ' exactly.
                If EnumNConst.TKB_theo_giai_doan Then
                    If r("Tu_ngay_sk").ToString <> "" Then
                        sk.Tu_ngay = CDate(CDate(r("Tu_ngay_sk")).ToShortDateString)
                    End If
                    If r("Den_ngay_sk").ToString <> "" Then
                        sk.Den_ngay = CDate(CDate(r("Den_ngay_sk")).ToShortDateString)
                    End If
                End If

                sk.Update = True
                Me.sks.Add(sk)
            Next
            FillData_TKB()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the position of each scheduled event in sks into the cells it covers on its
    ''' teacher's, room's and class's grids. Loai_sk is left unchanged, and a later event that
    ''' covers the same cell replaces the earlier index.
    ''' </summary>
    Public Sub FillData_TKB()
        Dim idx_gv As Integer

        Dim idx_lop As Integer
        Dim idx_phong As Integer

        Dim idx As Integer

        Try
            For idx = 0 To Me.sks.Count - 1

                ' A Thu or Tiet of -1 means the event has no slot yet, so it is left off every
                ' grid.
                If sks(idx).Thu <> -1 And sks(idx).Tiet <> -1 Then
                    idx_gv = gvs.Tim_chi_so_theo_ID_cb(sks(idx).ID_cb)
                    idx_phong = phs.Tim_chi_so(sks(idx).ID_phong)
                    ' The class is found by ID and exact dates, so an event whose dates differ
                    ' from every entry goes on the teacher and room grids only.
                    idx_lop = Tim_chi_so_lop_tkb(sks(idx).ID_lop_tc, sks(idx).Tu_ngay, sks(idx).Den_ngay)

                    If idx_gv <> -1 Then
                        ' Tiet 3 with So_tiet 3 fills periods 3, 4 and 5 of that day.
                        For k As Integer = sks(idx).Tiet To sks(idx).Tiet + sks(idx).So_tiet - 1
                            ' Periods past the end of the day and day indexes outside 0 to 6 are
                            ' skipped, so an event that overruns is cut off rather than breaking
                            ' the array.
                            If sks(idx).Thu >= 0 And sks(idx).Thu <= 6 And k <= EnumNConst.So_tiet_ngay - 1 Then
                                Me.gvs(idx_gv).TKB(sks(idx).Thu, k) = idx
                            End If
                        Next
                    End If


                    If idx_phong <> -1 Then
                        For k As Integer = sks(idx).Tiet To sks(idx).Tiet + sks(idx).So_tiet - 1
                            If sks(idx).Thu >= 0 And sks(idx).Thu <= 6 And k <= EnumNConst.So_tiet_ngay - 1 Then
                                Me.phs(idx_phong).TKB(sks(idx).Thu, k) = idx
                            End If
                        Next
                    End If

                    If idx_lop <> -1 Then
                        For k As Integer = sks(idx).Tiet To sks(idx).Tiet + sks(idx).So_tiet - 1
                            If sks(idx).Thu >= 0 And sks(idx).Thu <= 6 And k <= EnumNConst.So_tiet_ngay - 1 Then
                                aLops_TKB(idx_lop).TKB(sks(idx).Thu, k) = idx
                            End If
                        Next
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads every room event (the query takes no term) and marks its cells with the event's
    ''' position in sk_ph_tkb, which is Count - 1 right after the Add.
    ''' </summary>
    Private Sub Doc_sk_phong_tkb()
        Dim dbs As New GarviLin.DAL.DBManager.Scheduling_DLL

        Try
            Me.sk_ph_tkb = New SukienKhacs
            Dim dtb As DataTable = dbs.SuKienKhacPhongTinChi()

            For i As Integer = 0 To dtb.Rows.Count - 1
                Dim s As New Sukien_phong
                s.ID = CLng(dtb.Rows(i)("ID"))
                s.ID_phong = dtb.Rows(i)("ID_phong")
                s.Ten_phong = dtb.Rows(i)("So_phong")
                s.Mo_ta = dtb.Rows(i)("Mo_ta")
                s.So_tiet = dtb.Rows(i)("So_tiet")
                s.Thu = CType(CInt(dtb.Rows(i)("Thu")), EnumNConst.eTHU)
                s.Tiet = CInt(dtb.Rows(i)("Tiet"))
                If dtb.Rows(i)("Tu_ngay").ToString <> "" Then
                    s.Tu_ngay = CDate(dtb.Rows(i)("Tu_ngay"))
                End If
                If dtb.Rows(i)("Den_ngay").ToString <> "" Then
                    s.Den_ngay = CDate(dtb.Rows(i)("Den_ngay"))
                End If
                Me.sk_ph_tkb.Add(s)

                Dim idx_ph As Integer = Me.phs.Tim_chi_so(s.ID_phong)
                If idx_ph >= 0 Then
                    ' Marks periods Tiet through Tiet + So_tiet - 1 of day Thu; these writes do
                    ' not check the day or period range the way FillData_TKB does.
                    For k As Integer = s.Tiet To s.Tiet + s.So_tiet - 1
                        Me.phs(idx_ph).TKB(CInt(s.Thu), k) = Me.sk_ph_tkb.Count - 1
                        Me.phs(idx_ph).Loai_sk(CInt(s.Thu), k) = EnumNConst.eLOAI_SK.PHONG_HOC
                    Next
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same as Doc_sk_phong_tkb, but for teacher events matched by ID_cb; the cells are marked
    ''' GIAO_VIEN.
    ''' </summary>
    Private Sub Doc_sk_gv_tkb()
        Dim dbs As New GarviLin.DAL.DBManager.Scheduling_DLL

        Try
            Me.sk_gv_tkb = New SukienKhacs

            Dim dtb As DataTable = dbs.SuKienKhacGiaoVienTinChi()
            For i As Integer = 0 To dtb.Rows.Count - 1
                Dim s As New Sukien_gv
                s.ID = CLng(dtb.Rows(i)("ID"))
                s.ID_cb = dtb.Rows(i)("ID_cb")
                s.Ten_gv = dtb.Rows(i)("Ten")
                s.Mo_ta = dtb.Rows(i)("Mo_ta")
                s.So_tiet = dtb.Rows(i)("So_tiet")
                s.Thu = CType(CInt(dtb.Rows(i)("Thu")), EnumNConst.eTHU)
                s.Tiet = CInt(dtb.Rows(i)("Tiet"))
                If dtb.Rows(i)("Tu_ngay").ToString <> "" Then
                    s.Tu_ngay = CDate(dtb.Rows(i)("Tu_ngay"))
                End If
                If dtb.Rows(i)("Den_ngay").ToString <> "" Then
                    s.Den_ngay = CDate(dtb.Rows(i)("Den_ngay"))
                End If
                Me.sk_gv_tkb.Add(s)

                Dim idx_gv As Integer = Me.gvs.Tim_chi_so_theo_ID_cb(s.ID_cb)
                If idx_gv >= 0 Then
                    For k As Integer = s.Tiet To s.Tiet + s.So_tiet - 1
                        Me.gvs(idx_gv).TKB(CInt(s.Thu), k) = Me.sk_gv_tkb.Count - 1
                        Me.gvs(idx_gv).Loai_sk(CInt(s.Thu), k) = EnumNConst.eLOAI_SK.GIAO_VIEN
                    Next
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads the class events of this term; each one goes only on the first class entry with its
    ''' ID, through Tim_chi_so, and its cells are marked LK_LOP.
    ''' </summary>
    Private Sub Doc_sk_lop_tkb()
        Dim dbs As New GarviLin.DAL.DBManager.Scheduling_DLL
        Try
            Dim dtb As DataTable = dbs.SuKienKhacLopTinChi(Me._Ky_dang_ky)
            Me.sk_lp_tkb = New SukienKhacs
            For i As Integer = 0 To dtb.Rows.Count - 1
                Dim s As New Sukien_lop
                s.ID = CLng(dtb.Rows(i)("ID"))
                s.ID_lop_tc = dtb.Rows(i)("ID_lop_tc")
                s.Mo_ta = dtb.Rows(i)("Mo_ta")
                s.So_tiet = dtb.Rows(i)("So_tiet")
                s.Ten_lop = dtb.Rows(i)("Ten_lop_tc")
                s.Thu = CType(CInt(dtb.Rows(i)("Thu")), EnumNConst.eTHU)
                s.Tiet = CInt(dtb.Rows(i)("Tiet"))
                If dtb.Rows(i)("Tu_ngay").ToString <> "" Then
                    s.Tu_ngay = CDate(dtb.Rows(i)("Tu_ngay"))
                End If
                If dtb.Rows(i)("Den_ngay").ToString <> "" Then
                    s.Den_ngay = CDate(dtb.Rows(i)("Den_ngay"))
                End If

                Me.sk_lp_tkb.Add(s)

                Dim idx_lp As Integer = Me.Tim_chi_so(s.ID_lop_tc)

                If idx_lp >= 0 Then
                    For k As Integer = s.Tiet To s.Tiet + s.So_tiet - 1
                        Me.aLops_TKB(idx_lp).TKB(s.Thu, k) = sk_lp_tkb.Count - 1
                        Me.aLops_TKB(idx_lp).Loai_sk(s.Thu, k) = EnumNConst.eLOAI_SK.LK_LOP
                    Next
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds one report row per class entry, holding its description, teacher, room, shift,
    ''' schedule text and a column of period ranges for each day. ID_mon_tc does not filter the
    ''' rows.
    ''' </summary>
    Function Baocao_TKB_Lop(Optional ByVal ID_mon_tc As Object = Nothing) As DataTable
        Dim dtb As New DataTable
        Dim Tu_ngay, tmp_Den_ngay, Den_ngay As Date
        Dim day As Integer : Dim tmp As Integer

        ' These are new lists, separate from the fields that FillData_TKB filled; the teacher list
        ' here is used only to look up names.
        Dim phs As New PhongHoc_BLL
        Dim gvs As New GiaoVien_BLL
        Dim gv_chi_so As Integer
        Dim Phong_hoc1 As String = ""


        dtb.Columns.Add("Tu_ngay", GetType(String))
        dtb.Columns.Add("Den_ngay", GetType(String))
        dtb.Columns.Add("Tu_ngay_sx", GetType(Date))

        dtb.Columns.Add("ID_he", GetType(Integer))
        dtb.Columns.Add("Ten_he", GetType(String))

        dtb.Columns.Add("ID_khoa", GetType(Integer))
        dtb.Columns.Add("Ten_khoa", GetType(String))

        dtb.Columns.Add("ID_nganh", GetType(Integer))
        dtb.Columns.Add("Ten_nganh", GetType(String))

        dtb.Columns.Add("ID_chuyen_nganh", GetType(Integer))
        dtb.Columns.Add("Chuyen_nganh", GetType(String))

        dtb.Columns.Add("ID_bm", GetType(Integer))
        dtb.Columns.Add("Khoa_hoc", GetType(Integer))
        dtb.Columns.Add("ID_mon_tc", GetType(Integer))
        dtb.Columns.Add("idx_lop", GetType(String))
        dtb.Columns.Add("Ky_hieu", GetType(String))
        dtb.Columns.Add("Ten_mon", GetType(String))

        dtb.Columns.Add("So_tin_chi", GetType(Integer))
        dtb.Columns.Add("Ly_thuyet", GetType(Integer))
        dtb.Columns.Add("Thuc_hanh", GetType(Integer))
        dtb.Columns.Add("Bai_tap", GetType(Integer))
        dtb.Columns.Add("Bai_tap_lon", GetType(Integer))
        dtb.Columns.Add("Tong_tiet", GetType(Integer))

        dtb.Columns.Add("Ky_hieu_lop_tc", GetType(String))
        dtb.Columns.Add("Ten_lop_tc", GetType(String))
        dtb.Columns.Add("So_sv_min", GetType(Integer))
        dtb.Columns.Add("So_sv_max", GetType(Integer))
        dtb.Columns.Add("So_tiet_tuan", GetType(Integer))
        dtb.Columns.Add("Ca_hoc", GetType(String))
        dtb.Columns.Add("Giao_vien", GetType(String))
        dtb.Columns.Add("Phong_hoc", GetType(String))
        dtb.Columns.Add("Thoi_gian", GetType(String))

        dtb.Columns.Add("ID_cb", GetType(Integer))
        dtb.Columns.Add("ID_lop_nc_list", GetType(String))
        dtb.Columns.Add("Ma_cb", GetType(String))
        dtb.Columns.Add("Ho_dem", GetType(String))
        dtb.Columns.Add("Ten", GetType(String))
        dtb.Columns.Add("Chuc_danh", GetType(String))
        dtb.Columns.Add("So_tiet_hoc", GetType(Integer))
        dtb.Columns.Add("Thu2", GetType(String))
        dtb.Columns.Add("Thu3", GetType(String))
        dtb.Columns.Add("Thu4", GetType(String))
        dtb.Columns.Add("Thu5", GetType(String))
        dtb.Columns.Add("Thu6", GetType(String))
        dtb.Columns.Add("Thu7", GetType(String))
        dtb.Columns.Add("Thu8", GetType(String))

        Dim Phong_hoc As String = ""
        Dim Ca_hoc As String = ""
        For i As Integer = 0 To aLops_TKB.Count - 1

            Dim r As DataRow = dtb.NewRow
            r("ID_he") = aLops_TKB(i).ID_he
            r("Ten_he") = aLops_TKB(i).Ten_he
            r("Khoa_hoc") = aLops_TKB(i).Khoa_hoc

            r("ID_khoa") = aLops_TKB(i).ID_khoa
            r("Ten_khoa") = aLops_TKB(i).Ten_khoa
            r("ID_nganh") = aLops_TKB(i).ID_nganh
            r("Ten_nganh") = aLops_TKB(i).Ten_nganh
            r("ID_chuyen_nganh") = aLops_TKB(i).ID_chuyen_nganh
            r("Chuyen_nganh") = aLops_TKB(i).Chuyen_nganh
            r("ID_BM") = aLops_TKB(i).ID_BM

            r("ID_mon_tc") = aLops_TKB(i).ID_mon_tc
            r("idx_lop") = i
            r("Ky_hieu") = aLops_TKB(i).Ky_hieu
            r("Ten_mon") = aLops_TKB(i).Ten_mon
            r("So_tin_chi") = aLops_TKB(i).So_tin_chi
            r("Ly_thuyet") = aLops_TKB(i).Ly_thuyet
            r("Thuc_hanh") = aLops_TKB(i).Thuc_hanh
            r("Bai_tap") = aLops_TKB(i).Bai_tap
            r("Bai_tap_lon") = aLops_TKB(i).Bai_tap_lon
            ' The sum of the four period counts, for example 30 + 15 + 0 + 0 = 45.
            r("Tong_tiet") = aLops_TKB(i).Ly_thuyet + aLops_TKB(i).Thuc_hanh + aLops_TKB(i).Bai_tap + aLops_TKB(i).Bai_tap_lon
            r("Ky_hieu_lop_tc") = aLops_TKB(i).Ky_hieu_lop_tc
            r("Ten_lop_tc") = aLops_TKB(i).Ten_lop_tc
            r("So_sv_min") = aLops_TKB(i).So_sv_min
            r("So_sv_max") = aLops_TKB(i).So_sv_max
            r("So_tiet_tuan") = aLops_TKB(i).So_tiet_tuan
            r("Ca_hoc") = aLops_TKB(i).Ten_ca_hoc
            r("ID_cb") = aLops_TKB(i).ID_cb
            r("Ma_cb") = aLops_TKB(i).Ma_cb
            r("Giao_vien") = aLops_TKB(i).Ho_ten_gv
            r("Ho_dem") = aLops_TKB(i).Ho_dem
            r("Ten") = aLops_TKB(i).Ten
            r("Chuc_danh") = aLops_TKB(i).Chuc_danh
            r("Phong_hoc") = aLops_TKB(i).Ten_phong

            ' When the teacher is found in the teacher list, its name and ID replace the values
            ' copied from the class row.
            gv_chi_so = gvs.Tim_chi_so_theo_ID_cb(aLops_TKB(i).ID_cb)
            If gv_chi_so >= 0 Then
                r("Giao_vien") = gvs(gv_chi_so).Ho_ten
                r("ID_cb") = gvs(gv_chi_so).ID_cb
            End If

            ' Phong_hoc, Ca_hoc and day are passed ByRef and are overwritten on every call, so no
            ' value carries over from the previous class. An empty result keeps the values copied
            ' from the class.
            r("Thoi_gian") = Me.Thoi_gian_hoc_TKB(i, Phong_hoc, Ca_hoc, day)
            r("So_tiet_hoc") = day
            If Phong_hoc <> "" Then
                r("Phong_hoc") = Phong_hoc
            End If
            If Ca_hoc <> "" Then
                r("Ca_hoc") = Ca_hoc
            End If

            Dim s As String = ""
            ' For each day, only the first period that holds a scheduled event is shown, and it
            ' goes into column Thu plus the day index plus 2, so day 0 goes to Thu2 and day 6 to
            ' Thu8.
            For j As Integer = EnumNConst.Thu_bat_dau To EnumNConst.Thu_ket_thuc
                For k As Integer = 0 To EnumNConst.So_tiet_ngay - 1
                    s = Thu_TKB(i, j, k)
                    If s <> "" Then Exit For
                Next
                If s <> "" Then r("Thu" + (j + 2).ToString) = s
            Next

            ' Tu_ngay and Den_ngay are String columns, so the dates are stored as text; the
            ' sort below uses the Date column Tu_ngay_sx instead.
            r("Tu_ngay") = aLops_TKB(i).Tu_ngay
            r("Tu_ngay_sx") = aLops_TKB(i).Tu_ngay
            r("Den_ngay") = aLops_TKB(i).Den_ngay
            r("ID_lop_nc_list") = aLops_TKB(i).ID_lop_nc_list

            tmp = DatePart(DateInterval.WeekOfYear, CDate(aLops_TKB(i).Tu_ngay), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Tu_ngay = CDate(aLops_TKB(i).Tu_ngay)
            Den_ngay = CDate(aLops_TKB(i).Den_ngay)

            dtb.Rows.Add(r)
        Next
        ' The sort applies only to DefaultView; the rows of the table itself stay in class-entry
        ' order.
        dtb.DefaultView.Sort = "Ten_mon, Ten_lop_tc, Tu_ngay_sx"
        Return dtb
    End Function

    ''' <summary>
    ''' Walks the class grid day by day and writes one line per scheduled event, such as "Thứ
    ''' 3(T2-4)". The total periods go into So_tiet_hoc, and the distinct rooms and shifts go into
    ''' the two ByRef strings. The text of every other event for the same class ID is added at the
    ''' end.
    ''' </summary>
    Private Function Thoi_gian_hoc_TKB(ByVal idx As Integer, _
                                       ByRef Phong_hoc As String, _
                                       ByRef Ten_ca As String, _
                                       ByRef So_tiet_hoc As String) As String
        Try
            Dim ds_phong As String = ""
            Dim ds_ca_hoc As String = ""
            Dim result As String = ""
            So_tiet_hoc = 0
            For thu As Integer = EnumNConst.Thu_bat_dau To EnumNConst.Thu_ket_thuc
                For tiet As Integer = 0 To EnumNConst.So_tiet_ngay - 1
                    If Me.aLops_TKB(idx).Loai_sk(thu, tiet) = EnumNConst.eLOAI_SK.LICH_HOC Then
                        If Me.aLops_TKB(idx).TKB(thu, tiet) <> -1 Then
                            Dim _idx_sk As Integer = Me.aLops_TKB(idx).TKB(thu, tiet)

                            Dim sk As GarviLin.Entity.Entity.Su_kien = Me.sks(_idx_sk)
                            ' Day index 6 gives 8, so it is shown as "Chủ nhật"; smaller indexes
                            ' print as the index plus 2.
                            If thu + 2 <= 7 Then
                                result &= "Thứ " & (sk.Thu + 2).ToString & "(T" & (sk.Tiet + 1).ToString & "-" & (sk.Tiet + sk.So_tiet).ToString & ")" + vbCrLf
                            Else
                                result &= "Chủ nhật" & "(T" & (sk.Tiet + 1).ToString & "-" & (sk.Tiet + sk.So_tiet).ToString & ")" + vbCrLf
                            End If
                            ' Tiet is zero-based, so Tiet 1 with So_tiet 3 is shown as T2-4 and
                            ' adds 3 to the total.
                            So_tiet_hoc += sk.So_tiet
                            ' The check is by whole line, so a room already listed is not
                            ' added again; an empty room name is never added.
                            If sk.Ten_phong <> "" And (vbCrLf & ds_phong).Contains(vbCrLf & sk.Ten_phong & vbCrLf) = False Then
                                ds_phong += sk.Ten_phong & vbCrLf
                            End If
                            ' Shifts are checked by substring, so a shift name that is part of one
                            ' already listed is not added again.
                            If ds_ca_hoc.Contains(sk.Ten_ca_hoc) = False Then
                                ds_ca_hoc += sk.Ten_ca_hoc
                            End If
                            ' Jumps past the rest of this event's periods so that an event
                            ' covering several cells is listed and counted only once.
                            tiet += sk.So_tiet - 1
                        End If
                    End If
                Next
            Next
            ' Other events are matched by class ID alone, so every date-range entry of the same
            ' class gets their text.
            For k As Integer = 0 To Me.sk_lp_tkb.Count - 1
                Dim sk_lop As New Sukien_lop
                sk_lop = Me.sk_lp_tkb.get_sk_lop(k)
                If sk_lop.ID_lop_tc = Me.aLops_TKB(idx).ID_lop_tc Then
                    result += sk_lop.Mo_ta
                End If
            Next
            Phong_hoc = ds_phong
            Ten_ca = ds_ca_hoc
            Return result
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the one-based period range of the scheduled event in this cell followed by a line
    ''' break, such as "1-2" for Tiet 0 with So_tiet 2, or an empty string when the cell is empty or
    ''' holds another kind of event.
    ''' </summary>
    Private Function Thu_TKB(ByVal idx As Integer, _
                                ByVal Thu As Integer, _
                                ByVal Tiet As Integer) As String
        Try
            Dim result As String = ""
            If Me.aLops_TKB(idx).Loai_sk(Thu, Tiet) = EnumNConst.eLOAI_SK.LICH_HOC Then
                If Me.aLops_TKB(idx).TKB(Thu, Tiet) <> -1 Then
                    Dim _idx_sk As Integer = Me.aLops_TKB(idx).TKB(Thu, Tiet)

                    Dim sk As GarviLin.Entity.Entity.Su_kien = Me.sks(_idx_sk)
                    result += (sk.Tiet + 1).ToString + "-" + (sk.Tiet + sk.So_tiet).ToString + vbCrLf
                End If
            End If
            Return result
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
