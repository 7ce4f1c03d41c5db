Imports System.Drawing
Imports System.Windows.Forms
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity

''' <summary>
''' Globals and helpers that the forms use unqualified or as mdlCommon.X. Partial: further helpers
''' (ThietLapHienThiBaoCao ...) are in their own files.
''' </summary>
Partial Public Module mdlCommon
    ''' <summary>The signed-in user; filled by frmLogin / AutoLogin.</summary>
    Public gobjUser As NguoiDung
    ''' <summary>Colours of the gradient every form paints behind its controls.</summary>
    Public gBgColor1 As Color = Color.FromArgb(255, 255, 255)
    Public gBgColor2 As Color = Color.FromArgb(204, 224, 244)
    ''' <summary>Site code and school name, read from the system parameters by frmMain.</summary>
    Public gDon_vi_su_dung As String = ""
    Public gTen_truong As String = ""
    ''' <summary>The function (htQuyen.ID_quyen) last opened by frmMain.Show_form; rights and the event log refer to it.</summary>
    Public gFunctionID As Integer
    ''' <summary>The command-line argument frmMain passes to AutoLogin.</summary>
    Public gautologin As String = ""
    ''' <summary>Last choice of the class filter (HeKhoaKhoaLop), restored when the next filter opens.</summary>
    Public gID_he As Integer
    Public gID_khoa As Integer
    Public gKhoa_hoc As Integer
    Public gID_chuyen_nganh As Integer
    Public gID_lop As Integer

    ''' <summary>
    ''' Common look of the lists: only the designer's columns (forms that show a whole Excel sheet turn
    ''' AutoGenerateColumns back on after this call), no new/deleted rows by the user, whole-row selection, striped rows.
    ''' </summary>
    Public Sub SetUpDataGridView(ByVal grd As DataGridView)
        With grd
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(240, 246, 252)
            .ColumnHeadersDefaultCellStyle.Font = New Font(.Font, FontStyle.Bold)
            ' Windows draws visual-style headers light whatever BackColor the designer gave them (AppWorkspace
            ' grey behind CadetBlue text, red row headers); Mono draws that BackColor.
            If .EnableHeadersVisualStyles Then .ColumnHeadersDefaultCellStyle.BackColor = Color.White : .RowHeadersDefaultCellStyle.BackColor = Color.White
            .BackgroundColor = Color.White
            ' Mono wraps the header words of a WrapMode True style but keeps the header row one line high: it grows to hold them.
            If .ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True Then
                Dim base As Integer = .ColumnHeadersHeight
                AddHandler .ColumnWidthChanged, Sub(sender, e) TieuDeDuCao(grd, base)
                TieuDeDuCao(grd, base)
            End If
        End With
        For Each col As DataGridViewColumn In grd.Columns
            TichTheoSo(col)
        Next
        AddHandler grd.ColumnAdded, Sub(sender, e) TichTheoSo(e.Column)
    End Sub

    ''' <summary>The header row as high as the highest header's words wrapped to its column's width, not below base.</summary>
    Private Sub TieuDeDuCao(ByVal grd As DataGridView, ByVal base As Integer)
        Dim h As Integer = base
        For Each col As DataGridViewColumn In grd.Columns
            If col.Visible Then h = Math.Max(h, TextRenderer.MeasureText(col.HeaderText, grd.ColumnHeadersDefaultCellStyle.Font, New Size(col.Width - 12, 0), TextFormatFlags.WordBreak).Height + 10)
        Next
        If h = grd.ColumnHeadersHeight Then Exit Sub
        grd.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        grd.ColumnHeadersHeight = h
    End Sub

    ''' <summary>
    ''' Mono's check box cell ticks only a Boolean value and shows an Integer (the DAL's 0 AS Chon) as empty;
    ''' a check box column gets a cell that hands it a number as Boolean. The data keeps its numbers.
    ''' Mono's text box cell cannot parse an emptied cell: a text box column gets a cell that gives it as null.
    ''' </summary>
    Private Sub TichTheoSo(ByVal col As DataGridViewColumn)
        If col.CellTemplate IsNot Nothing AndAlso col.CellTemplate.GetType() Is GetType(DataGridViewTextBoxCell) Then col.CellTemplate = New ORongLaNull
        Dim c As DataGridViewCheckBoxCell = TryCast(col.CellTemplate, DataGridViewCheckBoxCell)
        If c Is Nothing OrElse TypeOf c Is OTichTheoSo Then Exit Sub
        col.CellTemplate = New OTichTheoSo With {.TrueValue = c.TrueValue, .FalseValue = c.FalseValue, .ThreeState = c.ThreeState}
    End Sub

    ''' <summary>
    ''' A click (or Space) on Mono's check box only marks it as edited and writes the tick to the data when the
    ''' cell is left, raising no CurrentCellDirtyStateChanged: here each toggle is written at once and the edit
    ''' ended, so that the grid can be rebound straight after.
    ''' </summary>
    Private Class OTichTheoSo
        Inherits DataGridViewCheckBoxCell
        Protected Overrides Function GetValue(ByVal rowIndex As Integer) As Object
            Dim v As Object = MyBase.GetValue(rowIndex)
            Return If(IsNumeric(v) AndAlso Not TypeOf v Is [Enum], CBool(v), v)
        End Function
        Protected Overrides Sub OnContentClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnContentClick(e)
            If IsInEditMode Then DataGridView.EndEdit()
        End Sub
    End Class

    ''' <summary>An emptied cell gives the style's DataSourceNullValue (DBNull), as on Windows.</summary>
    Private Class ORongLaNull
        Inherits DataGridViewTextBoxCell
        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
            If Equals(formattedValue, cellStyle.NullValue) Then Return cellStyle.DataSourceNullValue
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End Function
    End Class

    ''' <summary>
    ''' Binds a combo to a DataTable or DataView. Without member names the first column is the value and
    ''' the second (or the first) the text. The members are set before the data, so SelectedValue is a value
    ''' from the first SelectedIndexChanged on.
    ''' </summary>
    Public Sub FillCombo(ByVal cmb As ComboBox, ByVal data As Object, Optional ByVal ValueMember As String = "", Optional ByVal DisplayMember As String = "")
        Dim tbl As DataTable = If(TypeOf data Is DataView, CType(data, DataView).Table, CType(data, DataTable))
        If ValueMember = "" Then ValueMember = tbl.Columns(0).ColumnName
        If DisplayMember = "" Then DisplayMember = tbl.Columns(Math.Min(1, tbl.Columns.Count - 1)).ColumnName
        If cmb.DataSource IsNot Nothing Then cmb.DataSource = Nothing
        cmb.DisplayMember = DisplayMember
        cmb.ValueMember = ValueMember
        cmb.DataSource = data
    End Sub

    ''' <summary>Terms 1..3 (SelectedValue = term, SelectedIndex = term - 1).</summary>
    Public Sub Add_Hocky(ByVal cmb As ComboBox)
        FillCombo(cmb, Danh_sach_so(1, 3, "Hoc_ky"))
    End Sub

    ''' <summary>Months 1..12 (SelectedValue = month), the current month selected.</summary>
    Public Sub Add_Thang(ByVal cmb As ComboBox)
        FillCombo(cmb, Danh_sach_so(1, 12, "Thang"))
        cmb.SelectedValue = Today.Month
    End Sub

    ''' <summary>School years "yyyy-yyyy" from five years back to next year; the current one selected.</summary>
    Public Sub Add_Namhoc(ByVal cmb As ComboBox)
        cmb.Items.Clear()
        Dim nam As Integer = If(Today.Month >= 8, Today.Year, Today.Year - 1)
        For y As Integer = nam - 5 To nam + 1
            cmb.Items.Add(y & "-" & (y + 1))
        Next
        cmb.SelectedIndex = 5
    End Sub

    ''' <summary>Years from five back to next year; the current one selected.</summary>
    Public Sub Add_Nam(ByVal cmb As ComboBox)
        cmb.Items.Clear()
        For y As Integer = Today.Year - 5 To Today.Year + 1
            cmb.Items.Add(y.ToString())
        Next
        cmb.SelectedIndex = 5
    End Sub

    Private Function Danh_sach_so(ByVal tu As Integer, ByVal den As Integer, ByVal ten As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add(ten, GetType(Integer))
        dt.Columns.Add(ten & "1", GetType(String))
        For i As Integer = tu To den
            dt.Rows.Add(i, i.ToString())
        Next
        Return dt
    End Function

    Public Sub SetErrPro(ByVal ctl As Control, ByVal errPro As ErrorProvider, ByVal msg As String, ByVal align As ErrorIconAlignment)
        errPro.SetIconAlignment(ctl, align)
        errPro.SetError(ctl, msg)
    End Sub

    ''' <summary>Delete in a form or filter clears the choice of the combo box that has the focus (set twice: under Mono one -1 leaves a data-bound combo on its item).</summary>
    Public Sub HandleCombo_Delkey(ByVal ctl As Control)
        Dim active As Control = ctl
        While TypeOf active Is ContainerControl AndAlso CType(active, ContainerControl).ActiveControl IsNot Nothing
            active = CType(active, ContainerControl).ActiveControl
        End While
        If TypeOf active Is ComboBox Then
            CType(active, ComboBox).SelectedIndex = -1
            CType(active, ComboBox).SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Enables the save, add, edit and delete buttons (ToolStripItem, Control or Nothing) by the signed-in
    ''' user's rights on the current function gFunctionID: save needs add or edit. The administrator group
    ''' (-1) may do everything. A button passed in several places is enabled when any of them allows it.
    ''' </summary>
    Public Sub SetQuyenTruyCap(ByVal cmdSave As Object, ByVal cmdAdd As Object, ByVal cmdEdit As Object, ByVal cmdDelete As Object)
        Dim them, sua, xoa As Boolean
        If gobjUser IsNot Nothing Then
            If gobjUser.UserGroup = -1 Then
                them = True : sua = True : xoa = True
            Else
                Dim q As QuyenNguoiDung = gobjUser.Quyen.Find(gFunctionID)
                If q IsNot Nothing Then them = q.Them : sua = q.Sua : xoa = q.Xoa
            End If
        End If
        Dim allowed As New Dictionary(Of Object, Boolean)
        Dim buttons() As Object = {cmdSave, cmdAdd, cmdEdit, cmdDelete}
        Dim rights() As Boolean = {them Or sua, them, sua, xoa}
        For i As Integer = 0 To 3
            If buttons(i) Is Nothing Then Continue For
            Dim b As Boolean = False
            allowed.TryGetValue(buttons(i), b)
            allowed(buttons(i)) = b Or rights(i)
        Next
        For Each kv As KeyValuePair(Of Object, Boolean) In allowed
            If TypeOf kv.Key Is ToolStripItem Then
                CType(kv.Key, ToolStripItem).Enabled = kv.Value
            ElseIf TypeOf kv.Key Is Control Then
                CType(kv.Key, Control).Enabled = kv.Value
            End If
        Next
    End Sub

    ''' <summary>Writes a row of the user event log: user, time, current function, kind and text.</summary>
    Public Sub SaveLog(ByVal Loai As LoaiSuKien, ByVal Noi_dung As String)
        Dim UserName As String = If(gobjUser Is Nothing, "", gobjUser.UserName)
        Call New SuKienNguoiDung_BLL().Insert_SuKienNguoiDung(UserName, gFunctionID, CInt(Loai), Noi_dung)
    End Sub

    ''' <summary>
    ''' Sort key of a Vietnamese full name for the Hoten_Order column: the given name (last word) first,
    ''' then the whole name; each character becomes its 3-digit place in the alphabet string (characters
    ''' not in it sort after every letter, a space before every letter).
    ''' </summary>
    Public Function ConvertToNumber(ByVal alphabet As String, ByVal name As String) As String
        Dim s As String = If(name, "").Trim()
        Dim p As Integer = s.LastIndexOf(" "c)
        Dim key As New System.Text.StringBuilder
        For Each c As Char In s.Substring(p + 1) & " " & s
            If c = " "c Then
                key.Append("000")
            Else
                Dim k As Integer = alphabet.IndexOf(c)
                key.Append(If(k < 0, 999, k + 1).ToString("000"))
            End If
        Next
        Return key.ToString()
    End Function

    Private ReadOnly mChuSo() As String = {"không", "một", "hai", "ba", "bốn", "năm", "sáu", "bảy", "tám", "chín"}
    Private ReadOnly mDonVi() As String = {"", " nghìn", " triệu", " tỷ", " nghìn tỷ", " triệu tỷ"}

    ''' <summary>
    ''' An amount of money in Vietnamese words, first letter capital (callers append " đồng"). Text
    ''' amounts may carry thousands separators, and their decimal part is dropped; a number with a
    ''' fraction is rounded to whole đồng.
    ''' </summary>
    Public Function ChuyenChu(ByVal So_tien As Object) As String
        Dim n As Long
        If TypeOf So_tien Is String Then
            Dim digits As New System.Text.StringBuilder
            For Each c As Char In CStr(So_tien)
                If c = Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator(0) Then Exit For
                If Char.IsDigit(c) OrElse (c = "-"c AndAlso digits.Length = 0) Then digits.Append(c)
            Next
            If digits.Length = 0 OrElse digits.ToString() = "-" Then Return ""
            n = CLng(digits.ToString())
        Else
            n = CLng(Math.Round(CDec(So_tien)))
        End If
        If n = 0 Then Return "Không"
        Dim am As Boolean = n < 0
        n = Math.Abs(n)
        Dim groups As New List(Of Integer)
        While n > 0
            groups.Add(CInt(n Mod 1000))
            n \= 1000
        End While
        Dim words As New List(Of String)
        For i As Integer = groups.Count - 1 To 0 Step -1
            If groups(i) = 0 Then Continue For
            words.Add(DocBaSo(groups(i), i < groups.Count - 1) & mDonVi(i))
        Next
        Dim s As String = If(am, "âm ", "") & String.Join(" ", words)
        Return Char.ToUpper(s(0)) & s.Substring(1)
    End Function

    ''' <summary>Reads 1..999; full = a group after a higher one ("không trăm linh năm").</summary>
    Private Function DocBaSo(ByVal so As Integer, ByVal full As Boolean) As String
        Dim tram As Integer = so \ 100, chuc As Integer = (so \ 10) Mod 10, dv As Integer = so Mod 10
        Dim w As New List(Of String)
        If tram > 0 OrElse full Then w.Add(mChuSo(tram) & " trăm")
        If chuc > 1 Then
            w.Add(mChuSo(chuc) & " mươi")
        ElseIf chuc = 1 Then
            w.Add("mười")
        ElseIf dv > 0 AndAlso w.Count > 0 Then
            w.Add("linh")
        End If
        If dv = 1 AndAlso chuc > 1 Then
            w.Add("mốt")
        ElseIf dv = 5 AndAlso chuc > 0 Then
            w.Add("lăm")
        ElseIf dv = 4 AndAlso chuc > 1 Then
            w.Add("tư")
        ElseIf dv > 0 Then
            w.Add(mChuSo(dv))
        End If
        Return String.Join(" ", w)
    End Function

    ''' <summary>
    ''' The key of a receipt's e-invoice: student code, receipt ID and the current date and time (yyMMddHHmmss)
    ''' joined with "-", e.g. "SV01", 25 at 10:05:09 on 07/03/2026 give "SV01-25-260307100509".
    ''' </summary>
    Public Function KhoaHoaDonDienTu(ByVal Ma_sv As Object, ByVal ID_bien_lai As Object) As String
        Return Ma_sv.ToString & "-" & ID_bien_lai.ToString & "-" & Now.ToString("yyMMddHHmmss")
    End Function

    ''' <summary>Text for a RowFilter LIKE pattern: quotes doubled, and [ * % taken as themselves.</summary>
    Public Function LikeText(ByVal s As String) As String
        Return s.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
    End Function
End Module
