' Business-layer wrapper around a single data-access class for teaching-work declarations and
' their price and coefficient settings. The constructor loads three lookup tables once into
' fields. DonGia, DonGia_thuchanh, DonGia_phucvu_thuchanh, DonGiaRaDe, DonGiaCoiThi,
' DonGiaChamBai, DonGiaChiDaoThi, HeSoLop and HeSoNgoaiGio answer from that in-memory snapshot,
' with no further database access. The other public methods create a fresh data-access object per
' call and pass their arguments straight through. Writes through Insert_DonGia, Update_DonGia,
' Delete_DonGia or Copy_DonGia do not refresh the cached tables, so lookups see the new values
' only from a newly constructed instance.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

Public Class KeKhaiCongViecGiangDay_BLL
    ''' <summary>
    ''' Snapshot of the price table taken in the constructor; each DonGia* lookup scans it row by
    ''' row, and it stays unchanged for the life of this instance.
    ''' </summary>
    Dim dtDonGia As DataTable
    ''' <summary>
    ''' Band table with Tu_so_sv, Den_so_sv and He_so_lop columns, read only by HeSoLop.
    ''' </summary>
    Dim dtHeSoLop As DataTable
    ''' <summary>
    ''' Table keyed by ID_ngoai_gio, read only by HeSoNgoaiGio.
    ''' </summary>
    Dim dtHeSoCa As DataTable
#Region "Contructor"
    ''' <summary>
    ''' All three tables must load before any lookup method runs, because the lookups dereference
    ''' these fields without a Nothing check. A failure during loading propagates out of New, so no
    ''' half-initialised instance reaches the caller.
    ''' </summary>
    Public Sub New()
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            dtDonGia = p.Load_DonGia
            dtHeSoLop = p.Load_HeSoLop
            dtHeSoCa = p.Load_HeSoNgoaiGio
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Select"

    ''' <summary>
    ''' Queries the database afresh on every call rather than returning the cached dtDonGia, so its
    ''' result reflects writes made after construction while the DonGia* lookups do not.
    ''' </summary>
    Public Function Load_DonGia() As DataTable
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Load_DonGia()
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as the other pass-through methods: a new data-access object per call, the
    ''' arguments forwarded unchanged, and any exception passed on to the caller.
    ''' </summary>
    Public Function Load_KeKhaiCongViecGiangDay(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_khoa As Integer) As DataTable
        Try
            Dim p As New DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Load_KeKhaiCongViecGiangDay(Hoc_ky, Nam_hoc, ID_khoa)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    'load thanh toán giảng dạy giảng viên
    Public Function Load_ThanhToanGiangDayGiangVien(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_khoa As Integer) As DataTable
        Try
            Dim p As New DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Load_ThanhToanGiangDayGiangVien(Hoc_ky, Nam_hoc, ID_khoa)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    'load kê khai thanh toán chi phí coi thi, chấm thi
    Public Function Load_KeKhaiCongViecThi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_khoa As Integer) As DataTable
        Try
            Dim p As New DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Load_KeKhaiCongViecThi(Hoc_ky, Nam_hoc, ID_khoa)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Filtered by the same term, year and ID_khoa triple as the other report loaders above.
    ''' </summary>
    Public Function Load_TongHopCongViecThi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_khoa As Integer) As DataTable
        Try
            Dim p As New DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Load_TongHopCongViecThi(Hoc_ky, Nam_hoc, ID_khoa)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' TongHopGioGiangDayLyThuyetKhoa and TongHopGioGiangDayThucHanhKhoa differ only in which
    ''' data-access query they forward to.
    ''' </summary>
    Public Function TongHopGioGiangDayLyThuyetKhoa(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_khoa As Integer) As DataTable
        Try
            Dim p As New DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.TongHopGioGiangDayLyThuyetKhoa(Hoc_ky, Nam_hoc, ID_khoa)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function TongHopGioGiangDayThucHanhKhoa(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_khoa As Integer) As DataTable
        Try
            Dim p As New DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.TongHopGioGiangDayThucHanhKhoa(Hoc_ky, Nam_hoc, ID_khoa)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Linear search over the cached price table on all four keys; the first matching row wins, so
    ''' duplicate key rows make the later ones unreachable.
    ''' </summary>
    Public Function DonGia(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_hoc_ham As Integer, ByVal ID_loai_lop As Integer) As Integer
        Try
            For i As Integer = 0 To dtDonGia.Rows.Count - 1
                ' And, not AndAlso, so all four column comparisons are evaluated for every row
                ' even after one fails. Each comparison is late-bound between a DataRow Object and
                ' the typed argument.
                If dtDonGia.Rows(i)("Hoc_ky") = Hoc_ky And dtDonGia.Rows(i)("Nam_hoc") = Nam_hoc And dtDonGia.Rows(i)("ID_hoc_ham") = ID_hoc_ham And dtDonGia.Rows(i)("ID_loai_lop") = ID_loai_lop Then
                    ' The Don_gia value is converted to the Integer return type, so a fractional
                    ' stored price is rounded to a whole number, for example 12.5 becomes 12 under
                    ' banker's rounding.
                    Return dtDonGia.Rows(i)("Don_gia")
                End If
            Next
            ' Zero, not an exception, signals that no row matched, so callers cannot tell a
            ' missing price from a stored price of 0.
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Same key match and first-hit rule as DonGia, but returns the Don_gia_thuc_hanh column of
    ''' that row.
    ''' </summary>
    Public Function DonGia_thuchanh(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_hoc_ham As Integer, ByVal ID_loai_lop As Integer) As Integer
        Try
            For i As Integer = 0 To dtDonGia.Rows.Count - 1
                If dtDonGia.Rows(i)("Hoc_ky") = Hoc_ky And dtDonGia.Rows(i)("Nam_hoc") = Nam_hoc And dtDonGia.Rows(i)("ID_hoc_ham") = ID_hoc_ham And dtDonGia.Rows(i)("ID_loai_lop") = ID_loai_lop Then
                    Return dtDonGia.Rows(i)("Don_gia_thuc_hanh")
                End If
            Next
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Same key match as DonGia, returning Don_gia_phuc_vu_thuc_hanh; 0 when no row matches.
    ''' </summary>
    Public Function DonGia_phucvu_thuchanh(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_hoc_ham As Integer, ByVal ID_loai_lop As Integer) As Integer
        Try
            For i As Integer = 0 To dtDonGia.Rows.Count - 1
                If dtDonGia.Rows(i)("Hoc_ky") = Hoc_ky And dtDonGia.Rows(i)("Nam_hoc") = Nam_hoc And dtDonGia.Rows(i)("ID_hoc_ham") = ID_hoc_ham And dtDonGia.Rows(i)("ID_loai_lop") = ID_loai_lop Then
                    Return dtDonGia.Rows(i)("Don_gia_phuc_vu_thuc_hanh")
                End If
            Next
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Matches only term, year and ID_loai_lop and ignores ID_hoc_ham. When several rows share
    ''' those three keys with different ID_hoc_ham, the first one in table order supplies
    ''' Don_gia_ra_de.
    ''' </summary>
    Public Function DonGiaRaDe(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_loai_lop As Integer) As Integer
        Try
            For i As Integer = 0 To dtDonGia.Rows.Count - 1
                If dtDonGia.Rows(i)("Hoc_ky") = Hoc_ky And dtDonGia.Rows(i)("Nam_hoc") = Nam_hoc And dtDonGia.Rows(i)("ID_loai_lop") = ID_loai_lop Then
                    Return dtDonGia.Rows(i)("Don_gia_ra_de")
                End If
            Next
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Matches on term and year alone, so the first row for that term supplies Don_gia_coi_thi
    ''' whatever its ID_hoc_ham or ID_loai_lop. The column is therefore expected to hold the same
    ''' value in every row of a term.
    ''' </summary>
    Public Function DonGiaCoiThi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
        Try
            For i As Integer = 0 To dtDonGia.Rows.Count - 1
                If dtDonGia.Rows(i)("Hoc_ky") = Hoc_ky And dtDonGia.Rows(i)("Nam_hoc") = Nam_hoc Then
                    Return dtDonGia.Rows(i)("Don_gia_coi_thi")
                End If
            Next
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Same three-key match as DonGiaRaDe, with ID_hoc_ham ignored and the first row winning, but
    ''' returns Don_gia_cham_bai.
    ''' </summary>
    Public Function DonGiaChamBai(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_loai_lop As Integer) As Integer
        Try
            For i As Integer = 0 To dtDonGia.Rows.Count - 1
                If dtDonGia.Rows(i)("Hoc_ky") = Hoc_ky And dtDonGia.Rows(i)("Nam_hoc") = Nam_hoc And dtDonGia.Rows(i)("ID_loai_lop") = ID_loai_lop Then
                    Return dtDonGia.Rows(i)("Don_gia_cham_bai")
                End If
            Next
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Two-key match like DonGiaCoiThi; the first row for the term supplies Don_gia_chi_dao_thi.
    ''' </summary>
    Public Function DonGiaChiDaoThi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
        Try
            For i As Integer = 0 To dtDonGia.Rows.Count - 1
                If dtDonGia.Rows(i)("Hoc_ky") = Hoc_ky And dtDonGia.Rows(i)("Nam_hoc") = Nam_hoc Then
                    Return dtDonGia.Rows(i)("Don_gia_chi_dao_thi")
                End If
            Next
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the He_so_lop of the first band containing So_sv, using a lower bound that is
    ''' inclusive and an upper bound that is exclusive.
    ''' </summary>
    Public Function HeSoLop(ByVal So_sv As Integer) As Double
        Try
            For i As Integer = 0 To dtHeSoLop.Rows.Count - 1
                ' Example: with bands 0 to 40 and 40 to 60, So_sv = 40 fails the first band (40 <
                ' 40 is false) and matches the second. If bands overlap, the earlier row in the
                ' table wins.
                If So_sv >= dtHeSoLop.Rows(i)("Tu_so_sv") And So_sv < dtHeSoLop.Rows(i)("Den_so_sv") Then
                    Return dtHeSoLop.Rows(i)("He_so_lop")
                End If
            Next
            ' 1 is returned when no band covers So_sv, for instance when it is below every
            ' Tu_so_sv or at or above every Den_so_sv. Any product built with this value is then
            ' left unchanged.
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Exact match on ID_ngoai_gio against the cached table; the first matching row supplies
    ''' He_so_ngoai_gio.
    ''' </summary>
    Public Function HeSoNgoaiGio(ByVal ID_ngoai_gio As Integer) As Double
        Try
            For i As Integer = 0 To dtHeSoCa.Rows.Count - 1
                If ID_ngoai_gio = dtHeSoCa.Rows(i)("ID_ngoai_gio") Then
                    Return dtHeSoCa.Rows(i)("He_so_ngoai_gio")
                End If
            Next
            ' Unknown IDs fall back to 1, the same neutral default as HeSoLop.
            Return 1
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other lookups, this one queries the database on every call instead of using a
    ''' cached table. It returns 1 as soon as any row of the class's schedule meets the condition
    ''' below, and 0 otherwise.
    ''' </summary>
    Public Function Check_CaHoc(ByVal ID_lop_tc As Integer) As Integer
        Try
            Dim p As New DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Dim dtCaHoc As DataTable = p.Load_CaHoc(ID_lop_tc)
            For i As Integer = 0 To dtCaHoc.Rows.Count - 1
                ' A row qualifies if Thu is at least 5, or if Tiet plus So_tiet reaches 12.
                ' Example: Tiet 9 with So_tiet 3 gives 12 and returns 1, while Tiet 8 with So_tiet
                ' 3 gives 11 and does not qualify on that test.
                If dtCaHoc.Rows(i)("Thu") >= 5 Or (dtCaHoc.Rows(i)("Tiet") + dtCaHoc.Rows(i)("So_tiet")) >= 12 Then
                    Return 1
                End If
            Next
            ' Also the result for an empty schedule, so a class with no rows counts as not
            ' qualifying.
            Return 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The Integer result is returned exactly as the data-access layer produces it; this method
    ''' adds no interpretation of the count or flag.
    ''' </summary>
    Public Function CheckExist_KeKhaiCongViecGiangDay(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_lop As Integer, ByVal ID_cong_viec As Integer) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.CheckExist_KeKhaiCongViecGiangDay(Hoc_ky, Nam_hoc, ID_lop, ID_cong_viec)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Update"

    ''' <summary>
    ''' Passes the entity through unchanged; the returned Integer comes straight from the
    ''' data-access Insert and is not checked here.
    ''' </summary>
    Public Function Insert_KeKhaiCongViecGiangDay(ByVal objKeKhaiCongViecGiangDay As GarviLin.Entity.Entity.KeKhaiCongViecGiangDay) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Insert_KeKhaiCongViecGiangDay(objKeKhaiCongViecGiangDay)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The record to change is identified by the separate ID_cv_gd argument, so the caller must
    ''' supply it even though the entity also carries an ID_cv_gd property.
    ''' </summary>
    Public Function Update_KeKhaiCongViecGiangDay(ByVal objKeKhaiCongViecGiangDay As GarviLin.Entity.Entity.KeKhaiCongViecGiangDay, ByVal ID_cv_gd As Integer) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Update_KeKhaiCongViecGiangDay(objKeKhaiCongViecGiangDay, ID_cv_gd)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Shares its signature with Update_KeKhaiCongViecGiangDay and
    ''' Update_KeKhaiCongViecGiangDayThucHanh; the three differ only in which data-access update
    ''' they call.
    ''' </summary>
    Public Function Update_KeKhaiCongViecGiangDayLyThuyet(ByVal objKeKhaiCongViecGiangDay As GarviLin.Entity.Entity.KeKhaiCongViecGiangDay, ByVal ID_cv_gd As Integer) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Update_KeKhaiCongViecGiangDayLyThuyet(objKeKhaiCongViecGiangDay, ID_cv_gd)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_KeKhaiCongViecGiangDayThucHanh(ByVal objKeKhaiCongViecGiangDay As GarviLin.Entity.Entity.KeKhaiCongViecGiangDay, ByVal ID_cv_gd As Integer) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Update_KeKhaiCongViecGiangDayThucHanh(objKeKhaiCongViecGiangDay, ID_cv_gd)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Deletes by ID_cv_gd alone and returns the data-access result unchanged.
    ''' </summary>
    Public Function Delete_KeKhaiCongViecGiangDay(ByVal ID_cv_gd As Integer) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Delete_KeKhaiCongViecGiangDay(ID_cv_gd)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Writes to the database only; the cached dtDonGia used by the DonGia* lookups is not
    ''' reloaded, so this instance keeps returning the old prices.
    ''' </summary>
    Public Function Insert_DonGia(ByVal objDonGia As GarviLin.Entity.Entity.KeKhaiDonGia) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Insert_DonGia(objDonGia)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The four key arguments are the same Hoc_ky, Nam_hoc, ID_hoc_ham and ID_loai_lop combination
    ''' that DonGia matches on, passed separately from the entity holding the new values.
    ''' </summary>
    Public Function Update_DonGia(ByVal objDonGia As GarviLin.Entity.Entity.KeKhaiDonGia, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_hoc_ham As Integer, ByVal ID_loai_lop As Integer) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Update_DonGia(objDonGia, Hoc_ky, Nam_hoc, ID_hoc_ham, ID_loai_lop)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Uses the same four-part key as Update_DonGia; like the other writes, it leaves the cached
    ''' table untouched.
    ''' </summary>
    Public Function Delete_DonGia(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_hoc_ham As Integer, ByVal ID_loai_lop As Integer) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Delete_DonGia(Hoc_ky, Nam_hoc, ID_hoc_ham, ID_loai_lop)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Forwards a source term and year plus a target term and year to the data-access copy. A new
    ''' instance is needed before DonGia* can see the copied rows.
    ''' </summary>
    Public Function Copy_DonGia(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String) As Integer
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.Copy_DonGia(Hoc_ky, Nam_hoc, Hoc_ky_new, Nam_hoc_new)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Forwards to the data-access CheckExist_DonGia and returns its Boolean directly. Unlike
    ''' CheckExist_KeKhaiCongViecGiangDay, the result here is Boolean rather than Integer.
    ''' </summary>
    Public Function CheckExist_gdDonGia(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_hoc_ham As Integer, ByVal ID_loai_lop As Integer) As Boolean
        Try
            Dim p As New GarviLin.DAL.DBManager.KeKhaiCongViecGiangDay_DAL()
            Return p.CheckExist_DonGia(Hoc_ky, Nam_hoc, ID_hoc_ham, ID_loai_lop)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Maps one DataRow onto a new entity. Guarded fields are assigned only when the cell's
    ''' ToString is non-empty, so DBNull cells leave the entity's default in place.
    ''' </summary>
    Private Function Converting(ByVal drKeKhaiCongViecGiangDay As DataRow) As GarviLin.Entity.Entity.KeKhaiCongViecGiangDay
        Dim objKeKhaiCongViecGiangDay As New GarviLin.Entity.Entity.KeKhaiCongViecGiangDay
        Try

            ' Each guarded assignment passes the string form of the cell to the property, relying
            ' on implicit conversion to the property's type.
            If drKeKhaiCongViecGiangDay("ID_cv_gd").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.ID_cv_gd = drKeKhaiCongViecGiangDay("ID_cv_gd").ToString()
            End If
            If drKeKhaiCongViecGiangDay("Hoc_ky").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.Hoc_ky = drKeKhaiCongViecGiangDay("Hoc_ky").ToString()
            End If
            ' Unguarded string fields such as Nam_hoc, Ten_lop, Ten_mon, the Duyet_* fields and
            ' the User_* fields take ToString directly, so a DBNull cell becomes an empty string
            ' here rather than Nothing.
            objKeKhaiCongViecGiangDay.Nam_hoc = drKeKhaiCongViecGiangDay("Nam_hoc").ToString()
            If drKeKhaiCongViecGiangDay("ID_he").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.ID_he = drKeKhaiCongViecGiangDay("ID_he").ToString()
            End If
            If drKeKhaiCongViecGiangDay("Khoa_hoc").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.Khoa_hoc = drKeKhaiCongViecGiangDay("Khoa_hoc").ToString()
            End If
            If drKeKhaiCongViecGiangDay("ID_cong_viec").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.ID_cong_viec = drKeKhaiCongViecGiangDay("ID_cong_viec").ToString()
            End If
            If drKeKhaiCongViecGiangDay("ID_gv").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.ID_gv = drKeKhaiCongViecGiangDay("ID_gv").ToString()
            End If
            If drKeKhaiCongViecGiangDay("ID_lop").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.ID_lop = drKeKhaiCongViecGiangDay("ID_lop").ToString()
            End If
            objKeKhaiCongViecGiangDay.Ten_lop = drKeKhaiCongViecGiangDay("Ten_lop").ToString()
            If drKeKhaiCongViecGiangDay("ID_loai_lop").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.ID_loai_lop = drKeKhaiCongViecGiangDay("ID_loai_lop").ToString()
            End If
            If drKeKhaiCongViecGiangDay("ID_mon").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.ID_mon = drKeKhaiCongViecGiangDay("ID_mon").ToString()
            End If
            objKeKhaiCongViecGiangDay.Ten_mon = drKeKhaiCongViecGiangDay("Ten_mon").ToString()
            If drKeKhaiCongViecGiangDay("So_tiet_LT").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.So_tiet_LT = drKeKhaiCongViecGiangDay("So_tiet_LT").ToString()
            End If
            If drKeKhaiCongViecGiangDay("So_tiet_TH").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.So_tiet_TH = drKeKhaiCongViecGiangDay("So_tiet_TH").ToString()
            End If
            If drKeKhaiCongViecGiangDay("So_sv").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.So_sv = drKeKhaiCongViecGiangDay("So_sv").ToString()
            End If
            If drKeKhaiCongViecGiangDay("So_nhom").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.So_nhom = drKeKhaiCongViecGiangDay("So_nhom").ToString()
            End If
            If drKeKhaiCongViecGiangDay("So_sv_nhom").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.So_sv_nhom = drKeKhaiCongViecGiangDay("So_sv_nhom").ToString()
            End If
            If drKeKhaiCongViecGiangDay("So_gio_LT").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.So_gio_LT = drKeKhaiCongViecGiangDay("So_gio_LT").ToString()
            End If
            If drKeKhaiCongViecGiangDay("So_gio_TH").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.So_gio_TH = drKeKhaiCongViecGiangDay("So_gio_TH").ToString()
            End If
            If drKeKhaiCongViecGiangDay("So_gio_phuc_vu_TH").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.So_gio_phuc_vu_TH = drKeKhaiCongViecGiangDay("So_gio_phuc_vu_TH").ToString()
            End If
            If drKeKhaiCongViecGiangDay("ID_ngoai_gio").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.ID_ngoai_gio = drKeKhaiCongViecGiangDay("ID_ngoai_gio").ToString()
            End If
            If drKeKhaiCongViecGiangDay("ID_ngoai_truong").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.ID_ngoai_truong = drKeKhaiCongViecGiangDay("ID_ngoai_truong").ToString()
            End If
            objKeKhaiCongViecGiangDay.Nguon_nhap_lieu = drKeKhaiCongViecGiangDay("Nguon_nhap_lieu").ToString()
            ' Create_date and Modify_date go through the same non-empty guard, so a null date
            ' leaves the property at its default value.
            If drKeKhaiCongViecGiangDay("Create_date").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.Create_date = drKeKhaiCongViecGiangDay("Create_date").ToString()
            End If
            If drKeKhaiCongViecGiangDay("Modify_date").ToString() <> "" Then
                objKeKhaiCongViecGiangDay.Modify_date = drKeKhaiCongViecGiangDay("Modify_date").ToString()
            End If
            objKeKhaiCongViecGiangDay.User_create = drKeKhaiCongViecGiangDay("User_create").ToString()
            objKeKhaiCongViecGiangDay.Duyet_gv = drKeKhaiCongViecGiangDay("Duyet_gv").ToString()
            objKeKhaiCongViecGiangDay.Duyet_khoa = drKeKhaiCongViecGiangDay("Duyet_khoa").ToString()
            objKeKhaiCongViecGiangDay.User_duyet_khoa = drKeKhaiCongViecGiangDay("User_duyet_khoa").ToString()
            objKeKhaiCongViecGiangDay.Duyet_phong = drKeKhaiCongViecGiangDay("Duyet_phong").ToString()
            objKeKhaiCongViecGiangDay.User_duyet_phong = drKeKhaiCongViecGiangDay("User_duyet_phong").ToString()
        Catch ex As Exception
            Throw ex
        End Try
        ' Reached only when every column was read without error.
        Return objKeKhaiCongViecGiangDay
    End Function
#End Region

End Class
