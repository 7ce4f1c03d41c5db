''' <summary>
''' Turns Vietnamese text typed in the legacy font encodings TCVN3 (ABC) and VNI-Windows, as it comes
''' from old Excel files, into Unicode.
''' </summary>
Public Module mdlConvetToUnicode
    Private Const FONT_UNICODE As String = "Unicode"
    Private Const FONT_TCVN3 As String = "TCVN3 (ABC)"
    Private Const FONT_VNI As String = "VNI Windows"

    ''' <summary>The Unicode letters of TCVN3 and, at the same place, their TCVN3 codes.</summary>
    Private Const TCVN3_UNI As String = "àảãáạăằẳẵắặâầẩẫấậđèẻẽéẹêềểễếệìỉĩíịòỏõóọôồổỗốộơờởỡớợùủũúụưừửữứựỳỷỹýỵĂÂÊÔƠƯĐ"
    Private ReadOnly TCVN3_CODE() As Integer = {
        &HB5, &HB6, &HB7, &HB8, &HB9, &HA8, &HBB, &HBC, &HBD, &HBE, &HC6, &HA9, &HC7, &HC8, &HC9, &HCA, &HCB, &HAE,
        &HCC, &HCE, &HCF, &HD0, &HD1, &HAA, &HD2, &HD3, &HD4, &HD5, &HD6, &HD7, &HD8, &HDC, &HDD, &HDE,
        &HDF, &HE1, &HE2, &HE3, &HE4, &HAB, &HE5, &HE6, &HE7, &HE8, &HE9, &HAC, &HEA, &HEB, &HEC, &HED, &HEE,
        &HEF, &HF1, &HF2, &HF3, &HF4, &HAD, &HF5, &HF6, &HF7, &HF8, &HF9, &HFA, &HFB, &HFC, &HFD, &HFE,
        &HA1, &HA2, &HA3, &HA4, &HA5, &HA6, &HA7}

    Private mTcvn3 As Dictionary(Of String, String)
    Private mVni As Dictionary(Of String, String)

    ''' <summary>Fills the combo with the encodings Convert_font knows; Unicode (no change) first.</summary>
    Public Sub getFont(ByVal cmb As ComboBox)
        cmb.Items.Clear()
        cmb.Items.AddRange(New Object() {FONT_UNICODE, FONT_TCVN3, FONT_VNI})
    End Sub

    ''' <summary>Converts every text cell of a bound DataTable or DataView from the named encoding.</summary>
    Public Sub Convert_font(ByVal fontName As String, ByVal data As Object)
        Dim map As Dictionary(Of String, String)
        If fontName = FONT_TCVN3 Then
            map = BangTcvn3()
        ElseIf fontName = FONT_VNI Then
            map = BangVni()
        Else
            Return
        End If
        Dim tbl As DataTable = If(TypeOf data Is DataView, CType(data, DataView).Table, TryCast(data, DataTable))
        If tbl Is Nothing Then Return
        For Each r As DataRow In tbl.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            For Each c As DataColumn In tbl.Columns
                If c.DataType Is GetType(String) AndAlso Not c.ReadOnly AndAlso Not IsDBNull(r(c)) Then
                    r(c) = ChuyenMa(CStr(r(c)), map)
                End If
            Next
        Next
    End Sub

    ''' <summary>Replaces the longest known sequence (two characters, then one) at each place.</summary>
    Public Function ChuyenMa(ByVal s As String, ByVal map As Dictionary(Of String, String)) As String
        Dim sb As New System.Text.StringBuilder
        Dim i As Integer = 0
        While i < s.Length
            Dim v As String = Nothing
            If i + 1 < s.Length AndAlso map.TryGetValue(s.Substring(i, 2), v) Then
                sb.Append(v) : i += 2
            ElseIf map.TryGetValue(s.Substring(i, 1), v) Then
                sb.Append(v) : i += 1
            Else
                sb.Append(s(i)) : i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    Private Function BangTcvn3() As Dictionary(Of String, String)
        If mTcvn3 Is Nothing Then
            mTcvn3 = New Dictionary(Of String, String)
            For i As Integer = 0 To TCVN3_UNI.Length - 1
                mTcvn3(ChrW(TCVN3_CODE(i)).ToString()) = TCVN3_UNI(i).ToString()
            Next
        End If
        Return mTcvn3
    End Function

    ''' <summary>VNI-Windows writes a letter as its base followed by a mark character (a + ù = á), except some single ones.</summary>
    Private Function BangVni() As Dictionary(Of String, String)
        If mVni IsNot Nothing Then Return mVni
        mVni = New Dictionary(Of String, String)
        Dim tones() As Char = {ChrW(&H301), ChrW(&H300), ChrW(&H309), ChrW(&H303), ChrW(&H323)} ' sắc huyền hỏi ngã nặng
        Dim plain As String = "ùøûõï", circ As String = "áàåãä", breve As String = "éèúüë"
        For Each b As Char In "aeouy"
            For t As Integer = 0 To 4
                ThemVni(b & plain(t), b & tones(t))
            Next
        Next
        For Each b As Char In "aeo"
            ThemVni(b & "â", b & ChrW(&H302))
            For t As Integer = 0 To 4
                ThemVni(b & circ(t), b & ChrW(&H302) & tones(t))
            Next
        Next
        ThemVni("aê", "a" & ChrW(&H306))
        For t As Integer = 0 To 4
            ThemVni("a" & breve(t), "a" & ChrW(&H306) & tones(t))
            ThemVni("ô" & plain(t), "o" & ChrW(&H31B) & tones(t))
            ThemVni("ö" & plain(t), "u" & ChrW(&H31B) & tones(t))
            ThemVni("íìæóò"(t), "i" & tones(t))
        Next
        ThemVni("ô", "o" & ChrW(&H31B))
        ThemVni("ö", "u" & ChrW(&H31B))
        ThemVni("î", "y" & ChrW(&H323))
        ThemVni("ñ", "đ")
        Return mVni
    End Function

    ''' <summary>Adds a sequence in lower case, upper case, and capital base with small mark.</summary>
    Private Sub ThemVni(ByVal vni As String, ByVal uni As String)
        Dim u As String = uni.Normalize(System.Text.NormalizationForm.FormC)
        mVni(vni) = u
        mVni(vni.ToUpperInvariant()) = u.ToUpperInvariant()
        If vni.Length = 2 Then mVni(Char.ToUpperInvariant(vni(0)) & vni(1)) = u.ToUpperInvariant()
    End Sub
End Module
