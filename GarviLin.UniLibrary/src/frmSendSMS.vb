Imports System.Collections.Specialized
Imports System.Configuration
Imports System.Data
Imports System.Drawing
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>
''' Sends one SMS per student of a list to the SMS gateway (an outside server; appSettings "SMSGatewayUrl" of the
''' program's config). The text may hold [column] placeholders, filled from each student's row (amounts as
''' #,##0, dates as dd/MM/yyyy). Students without a phone number (Dienthoai_canhan) are left out.
''' Each message is POSTed as form fields user, phone, title, message.
''' </summary>
Public Class frmSendSMS
    Inherits Form

    Public Tieu_de_mac_dinh As String = ""
    Public Noi_dung_mac_dinh As String = ""
    Public UserName As String = ""
    ''' <summary>Where the messages go; from the setting SMSGatewayUrl.</summary>
    Public GatewayUrl As String = ConfigurationManager.AppSettings("SMSGatewayUrl")

    Friend WithEvents txtTieu_de As New TextBox With {.Location = New Point(90, 10), .Width = 580}
    Friend WithEvents txtNoi_dung As New TextBox With {.Location = New Point(90, 40), .Size = New Size(580, 60), .Multiline = True}
    Friend WithEvents grdDanhSach As New DataGridView With {.Location = New Point(10, 110), .Size = New Size(660, 300), .ReadOnly = True,
        .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend WithEvents cmdSend As New Button With {.Text = "Gửi tin nhắn", .Location = New Point(480, 420), .Width = 100, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents cmdClose As New Button With {.Text = "Đóng", .Location = New Point(590, 420), .Width = 80, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Private mdv As DataView
    Private ReadOnly mdt As New DataTable

    Public Sub New()
        Text = "Gửi tin nhắn SMS"
        ClientSize = New Size(680, 455)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(New Label With {.Text = "Tiêu đề", .Location = New Point(10, 13), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Nội dung", .Location = New Point(10, 43), .AutoSize = True})
        Controls.AddRange({txtTieu_de, txtNoi_dung, grdDanhSach, cmdSend, cmdClose})
        For Each c As String In {"Ma_sv", "Ho_ten", "Dien_thoai", "Noi_dung", "Trang_thai"}
            mdt.Columns.Add(c, GetType(String))
        Next
    End Sub

    Public Overloads Function ShowDialog(ByVal dv As DataView) As DialogResult
        mdv = dv
        txtTieu_de.Text = Tieu_de_mac_dinh
        txtNoi_dung.Text = Noi_dung_mac_dinh
        Lap_danh_sach()
        grdDanhSach.DataSource = mdt
        Return ShowDialog()
    End Function

    ''' <summary>The text with each [column] replaced by the row's value (unknown names stay as written).</summary>
    Private Shared Function Dien_noi_dung(ByVal mau As String, ByVal row As DataRowView) As String
        Return Regex.Replace(mau, "\[(\w+)\]", Function(m)
                                                    Dim col As String = m.Groups(1).Value
                                                    If Not row.DataView.Table.Columns.Contains(col) Then Return m.Value
                                                    Dim v As Object = row(col)
                                                    If IsDBNull(v) Then Return "0"
                                                    If TypeOf v Is Date Then Return CDate(v).ToString("dd/MM/yyyy")
                                                    If IsNumeric(v) AndAlso Not TypeOf v Is String Then Return CDec(v).ToString("#,##0")
                                                    Return v.ToString()
                                                End Function)
    End Function

    Private Sub Lap_danh_sach()
        mdt.Rows.Clear()
        If mdv Is Nothing OrElse Not mdv.Table.Columns.Contains("Dienthoai_canhan") Then Return
        For Each r As DataRowView In mdv
            Dim phone As String = r("Dienthoai_canhan").ToString().Trim()
            If phone = "" Then Continue For
            mdt.Rows.Add(r("Ma_sv").ToString(), r("Ho_ten").ToString(), phone, Dien_noi_dung(txtNoi_dung.Text, r), "")
        Next
    End Sub

    Private Sub txtNoi_dung_TextChanged(sender As Object, e As EventArgs) Handles txtNoi_dung.TextChanged
        If mdv IsNot Nothing Then Lap_danh_sach()
    End Sub

    Private Sub cmdSend_Click(sender As Object, e As EventArgs) Handles cmdSend.Click
        If mdt.Rows.Count = 0 Then
            MessageBox.Show("Không có sinh viên nào có số điện thoại để gửi tin nhắn !", Text)
            Return
        End If
        If String.IsNullOrEmpty(GatewayUrl) Then
            MessageBox.Show("Chưa cấu hình địa chỉ máy chủ gửi tin nhắn (SMSGatewayUrl) !", Text)
            Return
        End If
        Dim sent As Integer = 0
        Cursor = Cursors.WaitCursor
        Using wc As New WebClient With {.Encoding = Encoding.UTF8}
            For Each r As DataRow In mdt.Rows
                Try
                    wc.UploadValues(GatewayUrl, "POST", New NameValueCollection From {
                        {"user", UserName}, {"phone", r("Dien_thoai").ToString()}, {"title", txtTieu_de.Text}, {"message", r("Noi_dung").ToString()}})
                    r("Trang_thai") = "Đã gửi"
                    sent += 1
                Catch ex As Exception
                    r("Trang_thai") = "Lỗi: " & ex.Message
                End Try
            Next
        End Using
        Cursor = Cursors.Default
        MessageBox.Show("Đã gửi " & sent & "/" & mdt.Rows.Count & " tin nhắn.", Text)
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
