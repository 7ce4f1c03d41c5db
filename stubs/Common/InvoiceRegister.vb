' STAND-IN, not the provider's code: the local invoice register shared by the e-invoice provider stand-ins
' (ServiceHoadon, ServiceHoadonEfy, ServiceHoaDonVNPT, ServiceHoadonViettel, ServiceHoaDonBKAV). Each
' provider project links this file. Issued invoices are kept in <folder>\<provider>.txt, mail goes to
' <folder>\outbox\*.eml; <folder> is the appSettings value "HoaDonDienTuFolder" of the program's config
' file, else <LocalApplicationData>\UniFees\HoaDonDienTu.
Imports System.Configuration
Imports System.IO
Imports System.Text

Friend NotInheritable Class InvoiceLine
    Public Name As String
    Public Amount As Decimal
End Class

''' <summary>One invoice as the provider keeps it. Status: Issued, Cancelled, Adjusted, Replaced.</summary>
Friend NotInheritable Class IssuedInvoice
    Public Key As String = ""
    Public Num As Integer
    Public Pattern As String = ""
    Public Serial As String = ""
    Public Status As String = "Issued"
    Public OldKey As String = ""
    Public Extra As String = ""
    Public IssuedAt As Date = Date.Now
    Public CusCode As String = ""
    Public CusName As String = ""
    Public Buyer As String = ""
    Public Address As String = ""
    Public TaxCode As String = ""
    Public PaymentMethod As String = ""
    Public Total As Decimal
    Public AmountInWords As String = ""
    Public Lines As New List(Of InvoiceLine)

    Public ReadOnly Property Number As String
        Get
            Return Num.ToString("0000000")
        End Get
    End Property

    Public Sub AddLine(ByVal name As Object, ByVal amount As Object)
        Dim a As Decimal = 0
        Decimal.TryParse(Convert.ToString(amount, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, a)
        Lines.Add(New InvoiceLine With {.Name = Convert.ToString(name), .Amount = a})
    End Sub

    Private Shared ReadOnly Fields As String() = {"Key", "Num", "Pattern", "Serial", "Status", "OldKey", "Extra", "IssuedAt", "CusCode", "CusName", "Buyer", "Address", "TaxCode", "PaymentMethod", "Total", "AmountInWords", "Lines"}

    Private Shared Function Esc(ByVal s As String) As String
        Return If(s, "").Replace("\", "\\").Replace(vbTab, "\t").Replace(vbCr, "").Replace(vbLf, "\n")
    End Function

    Private Shared Function Unesc(ByVal s As String) As String
        Dim sb As New StringBuilder()
        Dim i As Integer = 0
        While i < s.Length
            If s(i) = "\"c AndAlso i + 1 < s.Length Then
                i += 1
                sb.Append(If(s(i) = "t"c, vbTab, If(s(i) = "n"c, vbLf, s(i).ToString())))
            Else
                sb.Append(s(i))
            End If
            i += 1
        End While
        Return sb.ToString()
    End Function

    Public Function ToLine() As String
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim ls As String = String.Join(ChrW(30), Lines.Select(Function(l) l.Name.Replace(ChrW(30), " ").Replace(ChrW(31), " ") & ChrW(31) & l.Amount.ToString(inv)))
        Return String.Join(vbTab, {Key, Num.ToString(), Pattern, Serial, Status, OldKey, Extra, IssuedAt.ToString("o"), CusCode, CusName, Buyer, Address, TaxCode, PaymentMethod, Total.ToString(inv), AmountInWords, ls}.Select(AddressOf Esc))
    End Function

    Public Shared Function FromLine(ByVal line As String) As IssuedInvoice
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim p() As String = line.Split(CChar(vbTab)).Select(AddressOf Unesc).ToArray()
        If p.Length < Fields.Length Then Return Nothing
        Dim r As New IssuedInvoice With {.Key = p(0), .Num = CInt(p(1)), .Pattern = p(2), .Serial = p(3), .Status = p(4), .OldKey = p(5), .Extra = p(6),
            .IssuedAt = Date.Parse(p(7), inv, Globalization.DateTimeStyles.RoundtripKind), .CusCode = p(8), .CusName = p(9), .Buyer = p(10), .Address = p(11),
            .TaxCode = p(12), .PaymentMethod = p(13), .Total = Decimal.Parse(p(14), inv), .AmountInWords = p(15)}
        If p(16) <> "" Then
            For Each l As String In p(16).Split(ChrW(30))
                Dim nv() As String = l.Split(ChrW(31))
                r.Lines.Add(New InvoiceLine With {.Name = nv(0), .Amount = Decimal.Parse(nv(1), inv)})
            Next
        End If
        Return r
    End Function
End Class

''' <summary>The register of one provider: issue, find and change invoices; render and mail them.</summary>
Friend NotInheritable Class InvoiceRegister
    Private ReadOnly mProvider As String

    Public Sub New(ByVal provider As String)
        mProvider = provider
    End Sub

    Public Shared ReadOnly Property Folder As String
        Get
            Dim f As String = ConfigurationManager.AppSettings("HoaDonDienTuFolder")
            If String.IsNullOrEmpty(f) Then f = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "UniFees", "HoaDonDienTu")
            Directory.CreateDirectory(f)
            Return f
        End Get
    End Property

    ''' <summary>Runs work on the provider's invoices under an exclusive lock of its file and writes them back; nothing is written when work throws.</summary>
    Public Function Change(Of T)(ByVal work As Func(Of List(Of IssuedInvoice), T)) As T
        Dim file As String = Path.Combine(Folder, mProvider & ".txt")
        Dim fs As FileStream = Nothing
        For attempt As Integer = 1 To 100
            Try
                fs = New FileStream(file, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.None)
                Exit For
            Catch ex As IOException When attempt < 100
                Threading.Thread.Sleep(50)
            End Try
        Next
        Using fs
            Dim list As New List(Of IssuedInvoice)
            Using rd As New StreamReader(fs, Encoding.UTF8, False, 4096, True)
                Dim line As String = rd.ReadLine()
                While line IsNot Nothing
                    Dim r = IssuedInvoice.FromLine(line)
                    If r IsNot Nothing Then list.Add(r)
                    line = rd.ReadLine()
                End While
            End Using
            Dim result As T = work(list)
            fs.SetLength(0)
            Using wr As New StreamWriter(fs, New UTF8Encoding(False))
                For Each r In list
                    wr.WriteLine(r.ToLine())
                Next
            End Using
            Return result
        End Using
    End Function

    ''' <summary>The latest invoice issued under key, or Nothing.</summary>
    Public Shared Function Latest(ByVal list As List(Of IssuedInvoice), ByVal key As String) As IssuedInvoice
        Return list.LastOrDefault(Function(r) r.Key = key)
    End Function

    ''' <summary>Gives inv the next number of its pattern and serial and adds it; refuses a key already in use.</summary>
    Public Shared Sub Issue(ByVal list As List(Of IssuedInvoice), ByVal inv As IssuedInvoice)
        Dim same = Latest(list, inv.Key)
        If String.IsNullOrEmpty(inv.Key) OrElse (same IsNot Nothing AndAlso same.Status = "Issued") Then
            Throw New InvalidOperationException("Khóa hóa đơn '" & inv.Key & "' trống hoặc đã được phát hành.")
        End If
        inv.Num = 1 + list.Where(Function(r) r.Pattern = inv.Pattern AndAlso r.Serial = inv.Serial).Select(Function(r) r.Num).DefaultIfEmpty(0).Max()
        inv.IssuedAt = Date.Now
        list.Add(inv)
    End Sub

    ''' <summary>The issued (still valid) invoice of key; throws when it is unknown or no longer valid.</summary>
    Public Shared Function Active(ByVal list As List(Of IssuedInvoice), ByVal key As String) As IssuedInvoice
        Dim r = Latest(list, key)
        If r Is Nothing Then Throw New InvalidOperationException("Không tìm thấy hóa đơn có khóa '" & key & "'.")
        If r.Status <> "Issued" Then Throw New InvalidOperationException("Hóa đơn có khóa '" & key & "' đã ở trạng thái " & r.Status & ".")
        Return r
    End Function

    ''' <summary>The text of column name of dr, or "" when the row has no such column or holds NULL.</summary>
    Public Shared Function Col(ByVal dr As DataRow, ByVal name As String) As String
        If dr Is Nothing OrElse Not dr.Table.Columns.Contains(name) OrElse IsDBNull(dr(name)) Then Return ""
        Return Convert.ToString(dr(name))
    End Function

    ''' <summary>Why a provider configuration row cannot log in (no LinkAPI, UserName or PassWord), or "" when it can.</summary>
    Public Shared Function LoginError(ByVal cfg As DataRow) As String
        If Col(cfg, "LinkAPI") = "" Then Return "Chưa có địa chỉ API."
        If Col(cfg, "UserName") = "" OrElse Col(cfg, "PassWord") = "" Then Return "Sai tên đăng nhập hoặc mật khẩu."
        Return ""
    End Function

    ''' <summary>
    ''' Issues a test invoice of a configuration row (templateCode, invoiceSeries, seller) into this register, numbered on
    ''' per pattern and serial. Returns the error code ("" when issued); description says what was done or why not.
    ''' </summary>
    Public Function TestInvoice(ByVal cfg As DataRow, ByRef description As String) As String
        Dim r As New IssuedInvoice With {.Key = Guid.NewGuid().ToString("N"), .Pattern = Col(cfg, "templateCode"),
            .Serial = Col(cfg, "invoiceSeries"), .CusName = Col(cfg, "sellerLegalName"), .Buyer = "Khách hàng thử nghiệm",
            .TaxCode = Col(cfg, "sellerTaxCode"), .Address = Col(cfg, "sellerAddressLine")}
        If r.Pattern = "" OrElse r.Serial = "" Then
            description = "Thiếu mẫu số hoặc ký hiệu hóa đơn."
            Return "400"
        End If
        r.AddLine("Hóa đơn thử nghiệm", 0)
        Change(Function(list)
                   Issue(list, r)
                   Return r
               End Function)
        description = "Đã tạo hóa đơn thử số " & r.Number & " (" & r.Pattern & " " & r.Serial & ")."
        Return ""
    End Function

    Public Function Find(ByVal key As String) As IssuedInvoice
        Return Change(Function(list) Latest(list, key))
    End Function

    Private Shared Function Ascii(ByVal s As String) As String
        Dim d As String = If(s, "").Replace("đ", "d").Replace("Đ", "D").Normalize(NormalizationForm.FormD)
        Dim sb As New StringBuilder()
        For Each c As Char In d
            If Globalization.CharUnicodeInfo.GetUnicodeCategory(c) = Globalization.UnicodeCategory.NonSpacingMark Then Continue For
            sb.Append(If(AscW(c) < 127 AndAlso AscW(c) >= 32, c, "?"c))
        Next
        Return sb.ToString().Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
    End Function

    Private Shared Function TextLines(ByVal r As IssuedInvoice) As List(Of String)
        Dim t As New List(Of String) From {
            "HOA DON DIEN TU (ban in thu, dich vu gia lap)",
            "Mau so: " & r.Pattern & "   Ky hieu: " & r.Serial & "   So: " & r.Number,
            "Ngay: " & r.IssuedAt.ToString("dd/MM/yyyy") & "   Trang thai: " & r.Status,
            "Khach hang: " & r.CusName & " (" & r.CusCode & ")", "Nguoi mua: " & r.Buyer,
            "Dia chi: " & r.Address, "Hinh thuc thanh toan: " & r.PaymentMethod}
        For Each l In r.Lines
            t.Add("  - " & l.Name & ": " & l.Amount.ToString("#,##0", Globalization.CultureInfo.InvariantCulture))
        Next
        t.Add("Tong cong: " & r.Total.ToString("#,##0", Globalization.CultureInfo.InvariantCulture))
        t.Add("Bang chu: " & r.AmountInWords)
        t.Add("Khoa: " & r.Key)
        Return t
    End Function

    ''' <summary>A one-page PDF of the invoice (Helvetica, so Vietnamese letters lose their marks).</summary>
    Public Shared Function Pdf(ByVal r As IssuedInvoice) As Byte()
        Dim content As New StringBuilder("BT /F1 11 Tf 50 790 Td 15 TL")
        For Each l In TextLines(r)
            content.Append(" (" & Ascii(l) & ") Tj T*")
        Next
        content.Append(" ET")
        Dim objs As String() = {
            "<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
            "<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
        Dim sb As New StringBuilder("%PDF-1.4" & vbLf)
        Dim offsets As New List(Of Integer)
        For i As Integer = 0 To objs.Length - 1
            offsets.Add(sb.Length)
            sb.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref As Integer = sb.Length
        sb.Append("xref" & vbLf & "0 " & (objs.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each o In offsets
            sb.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        sb.Append("trailer" & vbLf & "<< /Size " & (objs.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return Encoding.ASCII.GetBytes(sb.ToString())
    End Function

    ''' <summary>The converted (verification) invoice as an HTML page.</summary>
    Public Shared Function Html(ByVal r As IssuedInvoice) As String
        Dim e = Function(s As String) Net.WebUtility.HtmlEncode(s)
        Dim sb As New StringBuilder("<!DOCTYPE html><html><head><meta charset=""utf-8""><title>Hóa đơn " & r.Number & "</title></head><body>")
        sb.Append("<h2>HÓA ĐƠN CHUYỂN ĐỔI TỪ HÓA ĐƠN ĐIỆN TỬ</h2>")
        sb.Append("<p>Mẫu số: " & e(r.Pattern) & " &nbsp; Ký hiệu: " & e(r.Serial) & " &nbsp; Số: " & r.Number & " &nbsp; Ngày: " & r.IssuedAt.ToString("dd/MM/yyyy") & "</p>")
        sb.Append("<p>Khách hàng: " & e(r.CusName) & " (" & e(r.CusCode) & ")<br>Người mua: " & e(r.Buyer) & "<br>Địa chỉ: " & e(r.Address) & "</p><table border=""1"">")
        For Each l In r.Lines
            sb.Append("<tr><td>" & e(l.Name) & "</td><td>" & l.Amount.ToString("#,##0", Globalization.CultureInfo.InvariantCulture) & "</td></tr>")
        Next
        sb.Append("</table><p>Tổng cộng: " & r.Total.ToString("#,##0", Globalization.CultureInfo.InvariantCulture) & "<br>Bằng chữ: " & e(r.AmountInWords) & "</p></body></html>")
        Return sb.ToString()
    End Function

    Private Shared Function B64Lines(ByVal data As Byte()) As String
        Dim s As String = Convert.ToBase64String(data)
        Dim sb As New StringBuilder()
        For i As Integer = 0 To s.Length - 1 Step 76
            sb.Append(s.Substring(i, Math.Min(76, s.Length - i)) & vbCrLf)
        Next
        Return sb.ToString()
    End Function

    Private Shared Function Header(ByVal s As String) As String
        Return "=?utf-8?B?" & Convert.ToBase64String(Encoding.UTF8.GetBytes(If(s, ""))) & "?="
    End Function

    ''' <summary>Writes the mail as an .eml file into the outbox instead of sending it; False unless both are mail addresses
    ''' (the program's default sender setting is a prompt text, which a mail server refuses too).</summary>
    Public Shared Function SaveMail(ByVal toEmail As String, ByVal fromEmail As String, ByVal subject As String, ByVal htmlBody As String,
                                    Optional ByVal attachName As String = Nothing, Optional ByVal attachment As Byte() = Nothing) As Boolean
        If Not If(toEmail, "").Contains("@") OrElse Not If(fromEmail, "").Contains("@") Then Return False
        Dim boundary As String = "----=_UniFees_" & Guid.NewGuid().ToString("N")
        Dim sb As New StringBuilder()
        sb.Append("From: " & fromEmail & vbCrLf & "To: " & toEmail & vbCrLf & "Subject: " & Header(subject) & vbCrLf)
        sb.Append("Date: " & Date.UtcNow.ToString("r") & vbCrLf & "MIME-Version: 1.0" & vbCrLf)
        sb.Append("Content-Type: multipart/mixed; boundary=""" & boundary & """" & vbCrLf & vbCrLf)
        sb.Append("--" & boundary & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf)
        sb.Append(B64Lines(Encoding.UTF8.GetBytes(If(htmlBody, ""))))
        If attachment IsNot Nothing Then
            Dim type As String = If(attachName.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase), "application/pdf", "text/html; charset=utf-8")
            sb.Append("--" & boundary & vbCrLf & "Content-Type: " & type & "; name=""" & attachName & """" & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf)
            sb.Append("Content-Disposition: attachment; filename=""" & attachName & """" & vbCrLf & vbCrLf & B64Lines(attachment))
        End If
        sb.Append("--" & boundary & "--" & vbCrLf)
        Dim outbox As String = Path.Combine(Folder, "outbox")
        Directory.CreateDirectory(outbox)
        File.WriteAllText(Path.Combine(outbox, Date.Now.ToString("yyyyMMdd_HHmmss_") & Guid.NewGuid().ToString("N").Substring(0, 8) & ".eml"), sb.ToString(), New UTF8Encoding(False))
        Return True
    End Function
End Class
