' Runs the print, export and e-mail commands of a list form for e-invoice receipts, all reading
' the grid's bound DataView. Print commands take the current row's idTransaction and fetch the
' invoice from the e-invoice web service with stored credentials. The result is written to a
' time-stamped file in the user's documents folder and opened with the default program. Mail
' commands first check that a sender address and password are saved in settings, open the update
' dialog if not, and ask for confirmation before sending to every ticked row. Adjust and replace
' commands act only for the configured integration provider, after a Yes/No prompt.
Imports GarviLin.BLL.Business
Imports GarviLin.Entity
Imports GarviLin.UniLibrary
Imports GarviLin.Machine
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports C1.Win.C1Report
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing
Partial Public Class frmBienLaiThuHoaDonDienTuListVNPT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Downloads the current row's invoice as a PDF and opens it. The response's Data must be
    ''' Base64 text, because it is decoded straight to bytes. No Try surrounds this, so a decode or
    ''' file error reaches the caller. With no current row nothing happens.
    ''' </summary>
    Private Sub cmdPrint_Click_1(sender As System.Object, e As System.EventArgs)
        Dim serviceSV As New ServiceHoaDonVNPT.ServiceHoaDon
        serviceSV.UrlPortalService = UrlPortalService
        serviceSV.UrlPublishService = UrlPublishService
        Dim tableSource As DataView
        Dim fileDownloadName As String
        Dim idTransaction As String = ""
        Dim pdfFile As New ServiceHoaDonVNPT.downloadInvPDFFkeyRespone

        ' The grid is expected to be bound to a DataView, and the current grid row's Index is used
        ' as the position in that view, so both must list rows in the same order.
        tableSource = grdViewBienLai.DataSource
        If grdViewBienLai.CurrentRow IsNot Nothing Then
            fileDownloadName = tableSource.Item(grdViewBienLai.CurrentRow.Index)("ID_hoa_don_dien_tu").ToString
            ' idTransaction is the key the service uses to look up the invoice; the user name and
            ' password come from shared fields, and both service URLs must be set before the call.
            idTransaction = tableSource.Item(grdViewBienLai.CurrentRow.Index)("idTransaction")
            pdfFile = serviceSV.downloadInvPDFFkey(idTransaction, usernameVNPT, passVNPT)
            If pdfFile.Status Then
                ' The file name is built from the date, the time of day and the person's name. For
                ' example, a time of day of "14:05:09.1234567" becomes "1405091234567" once the
                ' separators are stripped.
                Dim strDate As String = Date.Now.ToShortDateString()
                Dim time As TimeSpan = Now.TimeOfDay
                Dim aFileName As String = strDate + time.ToString
                aFileName = aFileName + tableSource.Item(grdViewBienLai.CurrentRow.Index)("Ho_ten")
                ' Slashes, colons and spaces are removed from the name, and so are dots, so the
                ' only dot left is the one in the extension added afterwards.
                aFileName = aFileName.Replace("/", "")
                aFileName = aFileName.Replace(".", "")
                aFileName = aFileName.Replace(":", "")
                aFileName = aFileName.Replace(" ", "")
                ' SpecialFolder.Personal is the current user's documents folder.
                aFileName = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal), aFileName & ".pdf")
                File.WriteAllBytes(aFileName, Convert.FromBase64String(pdfFile.Data))
                ' Process.Start on a file path opens the file with whatever program is associated
                ' with its extension.
                Process.Start(aFileName)
            Else
                ' When Status is false, only a general message is shown; the service's Data is not
                ' included, unlike the HTML print paths.
                Thongbao("Hiện chưa thể in hóa đơn lúc này", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdLuuNguoidung_Click(sender As System.Object, e As System.EventArgs) Handles cmdLuuNguoidung.Click
        ' Opens the dialog for updating invoice and email details; ShowDialog blocks until the
        ' user closes it.
        frmCapNhatThongTinHoaDon.ShowDialog()
    End Sub

    Private Sub Label11_Click(sender As System.Object, e As System.EventArgs) Handles Label11.Click

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboHeThongHDDT.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Exports the grid as shown to Excel. A grid with no DataSource is rejected first, and any
    ''' export error is shown as a message instead of being thrown.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            If grdViewBienLai.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim exportData As New ExportToExcel
            exportData.ExportFromDataGridViewToExcel(grdViewBienLai, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Emails e-invoices for the ticked rows. The sender credentials are read from application
    ''' settings before the check. If either is missing, the update dialog opens and the method
    ''' returns, so nothing is sent this time even if new values are saved there.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        Dim emailHDDT As String = My.Settings.EmailHDDT
        Dim emailHDDT_Pass As String = My.Settings.EmailHDDTPass
        If String.IsNullOrEmpty(emailHDDT) Or String.IsNullOrEmpty(emailHDDT_Pass) Then
            Thongbao("Bạn cần cập nhật thông tin email gửi hóa đơn điện tử", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            frmCapNhatThongTinHoaDon.ShowDialog()
            Return
        End If
        ' Only a No answer cancels; any other result goes on to the send.
        If Thongbao("Bạn có muốn gửi hóa đơn điện tử không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
            Exit Sub
        End If
        GuiMailHoaDonDienTuVNPT(emailHDDT, emailHDDT_Pass)
    End Sub
    ''' <summary>
    ''' Same flow as the e-invoice mail, but for receipt confirmations, ending in GuiXacNhan.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs)
        Dim emailHDDT As String = My.Settings.EmailHDDT
        Dim emailHDDT_Pass As String = My.Settings.EmailHDDTPass
        If String.IsNullOrEmpty(emailHDDT) Or String.IsNullOrEmpty(emailHDDT_Pass) Then
            Thongbao("Bạn cần cập nhật thông tin email gửi xác nhận biên lai", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            frmCapNhatThongTinHoaDon.ShowDialog()
            Return
        End If
        If Thongbao("Bạn có muốn gửi xác nhận biên lai không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
            Exit Sub
        End If
        GuiXacNhan(emailHDDT, emailHDDT_Pass)
    End Sub

    ''' <summary>
    ''' Fetches the current row's converted copy as HTML text and opens it. Unlike the PDF path,
    ''' Data is written as plain text. When the call fails, Data is appended to the message shown to
    ''' the user.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs)
        Dim serviceSV As New ServiceHoaDonVNPT.ServiceHoaDon
        serviceSV.UrlPortalService = UrlPortalService
        serviceSV.UrlPublishService = UrlPublishService
        Dim tableSource As DataView
        Dim fileDownloadName As String
        Dim idTransaction As String = ""
        Dim htmlFile As New ServiceHoaDonVNPT.downloadInvPDFFkeyRespone

        tableSource = grdViewBienLai.DataSource
        If grdViewBienLai.CurrentRow IsNot Nothing Then
            fileDownloadName = tableSource.Item(grdViewBienLai.CurrentRow.Index)("ID_hoa_don_dien_tu").ToString
            idTransaction = tableSource.Item(grdViewBienLai.CurrentRow.Index)("idTransaction")
            ' convertForVerifyFkey returns the same response type as the PDF download, so Status
            ' and Data are read the same way.
            htmlFile = serviceSV.convertForVerifyFkey(idTransaction, usernameVNPT, passVNPT)
            If htmlFile.Status Then
                Dim strDate As String = Date.Now.ToShortDateString()
                Dim time As TimeSpan = Now.TimeOfDay
                Dim aFileName As String = strDate + time.ToString
                aFileName = aFileName + tableSource.Item(grdViewBienLai.CurrentRow.Index)("Ho_ten")
                aFileName = aFileName.Replace("/", "")
                aFileName = aFileName.Replace(".", "")
                aFileName = aFileName.Replace(":", "")
                aFileName = aFileName.Replace(" ", "")
                aFileName = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal), aFileName & ".html")
                File.WriteAllText(aFileName, htmlFile.Data)
                Process.Start(aFileName)
            Else
                Thongbao("Hiện chưa thể in hóa đơn lúc này, hệ thống HDDT đã trả về lỗi sau: " & htmlFile.Data, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mail flow for converted invoices: credential check, confirmation, then
    ''' GuiMailHoaDonChuyenDoiVNPT.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs)
        Dim emailHDDT As String = My.Settings.EmailHDDT
        Dim emailHDDT_Pass As String = My.Settings.EmailHDDTPass
        If String.IsNullOrEmpty(emailHDDT) Or String.IsNullOrEmpty(emailHDDT_Pass) Then
            Thongbao("Bạn cần cập nhật thông tin email gửi hóa đơn điện tử", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            frmCapNhatThongTinHoaDon.ShowDialog()
            Return
        End If
        If Thongbao("Bạn có muốn gửi hóa đơn chuyển đổi không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
            Exit Sub
        End If
        GuiMailHoaDonChuyenDoiVNPT(emailHDDT, emailHDDT_Pass)
    End Sub

    ''' <summary>
    ''' Emails a converted HTML invoice for every row ticked in the "Chon" column. For each ticked
    ''' row it fetches the converted copy, saves it to the documents folder and sends it to the
    ''' row's Email address. At the end it reports sends against ticked rows; for example, 3 ticked
    ''' rows with 2 sends returning True shows "2/3".
    ''' </summary>
    Private Sub GuiMailHoaDonChuyenDoiVNPT(email As String, pass As String)
        Try
            ' The wait cursor covers the web calls. It is reset both at the end of the Try and
            ' after the Catch, so an exception cannot leave it set.
            Me.Cursor = Cursors.WaitCursor
            Dim objBLL As New BienLaiThuHoaDonDienTu_BLL
            Dim tableSource As DataView = grdViewBienLai.DataSource

            Dim serviceSV As New ServiceHoaDonVNPT.ServiceHoaDon
            serviceSV.UrlPortalService = UrlPortalService
            serviceSV.UrlPublishService = UrlPublishService
            Dim pdfFile As New ServiceHoaDonVNPT.downloadInvPDFFkeyRespone

            ' iTong counts ticked rows and iEmail counts sends that returned True; a row whose
            ' conversion fails is counted in iTong only.
            Dim iEmail As Int32 = 0
            Dim iTong As Int32 = 0
            Dim idHoaDonDienTu As String = ""
            Dim idTransaction As String = ""
            Dim iIndex As Integer = cboHDDT.SelectedIndex
            For i As Int32 = 0 To tableSource.Count - 1
                ' Chon is converted to Boolean. A value that cannot convert raises an exception,
                ' which the Catch turns into a message. That ends the loop, leaves earlier sends
                ' done and shows no summary.
                Dim chosed As Boolean = tableSource.Item(i)("Chon")
                If chosed = True Then
                    iTong += 1
                    idHoaDonDienTu = tableSource.Item(i)("ID_hoa_don_dien_tu").ToString()
                    idTransaction = tableSource.Item(i)("idTransaction")
                    pdfFile = serviceSV.convertForVerifyFkey(idTransaction, usernameVNPT, passVNPT)
                    If pdfFile.Status Then
                        Dim noiDungLuuY As String
                        Dim strDate As String = Date.Now.ToShortDateString()
                        Dim time As TimeSpan = Now.TimeOfDay
                        Dim aFileName As String = strDate + time.ToString
                        aFileName = aFileName + tableSource.Item(i)("Ho_ten")
                        aFileName = aFileName.Replace("/", "")
                        aFileName = aFileName.Replace(".", "")
                        aFileName = aFileName.Replace(":", "")
                        aFileName = aFileName.Replace(" ", "")
                        ' FileName is the bare name used for the attachment, while aFileName
                        ' becomes the full path the HTML is saved to.
                        Dim FileName As String = aFileName + ".html"
                        aFileName = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal), aFileName & ".html")
                        File.WriteAllText(aFileName, pdfFile.Data)
                        ' This HTML note tells the recipient to download the attachment before
                        ' printing it, rather than open it inside the mail.
                        noiDungLuuY = "<h4><b>Lưu ý: Bạn cần tải xuống hóa đơn chuyển đổi trước khi in (Không mở trực tiếp trên email)<b></h4>"

                        ' The body uses the row's Ho_ten and Ma_sv followed by the note. The
                        ' service receives the HTML text, the bare name and the saved path, and
                        ' the sender password is passed before the sender address.
                        Dim pass_send_email As Boolean = serviceSV.SendHoaDonChuyenDoi(tableSource.Item(i)("Email"), "Hóa đơn chuyển đổi", "Evrenia xin chào quý học viên " + tableSource.Item(i)("Ho_ten") + "-" + tableSource.Item(i)("Ma_sv") + " ,bạn vui lòng tải xuống hóa đơn chuyển đổi được đính kèm phía dưới." + noiDungLuuY, pass, email, pdfFile.Data, FileName, aFileName)
                        If pass_send_email = True Then
                            iEmail += 1
                        End If

                    End If
                End If
            Next
            ' There are three outcomes: nothing ticked, rows ticked but none sent, or a count of
            ' successful sends.
            If iTong > 0 Then
                If iEmail > 0 Then
                    Thongbao("Đã gửi hóa đơn điện tử thành công đến " + iEmail.ToString + "/" + iTong.ToString + "!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Else
                    Thongbao("Không tạo gửi được bất kỳ hóa đơn nào.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                Thongbao("Bạn phải chọn hóa đơn để gửi", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Menu version of the HTML print. If no program is associated with .html, Process.Start throws
    ''' Win32Exception and the user is told where the file was saved.
    ''' </summary>
    Private Sub InHDCDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InHDCDToolStripMenuItem.Click
        Dim serviceSV As New ServiceHoaDonVNPT.ServiceHoaDon
        serviceSV.UrlPortalService = UrlPortalService
        serviceSV.UrlPublishService = UrlPublishService
        Dim tableSource As DataView
        Dim fileDownloadName As String
        Dim idTransaction As String = ""
        Dim htmlFile As New ServiceHoaDonVNPT.downloadInvPDFFkeyRespone

        tableSource = grdViewBienLai.DataSource
        If grdViewBienLai.CurrentRow IsNot Nothing Then
            fileDownloadName = tableSource.Item(grdViewBienLai.CurrentRow.Index)("ID_hoa_don_dien_tu").ToString
            idTransaction = tableSource.Item(grdViewBienLai.CurrentRow.Index)("idTransaction")
            htmlFile = serviceSV.convertForVerifyFkey(idTransaction, usernameVNPT, passVNPT)
            If htmlFile.Status Then
                Dim strDate As String = Date.Now.ToShortDateString()
                Dim time As TimeSpan = Now.TimeOfDay
                Dim aFileName As String = strDate + time.ToString
                aFileName = aFileName + tableSource.Item(grdViewBienLai.CurrentRow.Index)("Ho_ten")
                aFileName = aFileName.Replace("/", "")
                aFileName = aFileName.Replace(".", "")
                aFileName = aFileName.Replace(":", "")
                aFileName = aFileName.Replace(" ", "")
                aFileName = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal), aFileName & ".html")
                File.WriteAllText(aFileName, htmlFile.Data)
                Try
                    Process.Start(aFileName)
                Catch ex As System.ComponentModel.Win32Exception
                    ' No program opens this kind of file here: the file stays where it was saved.
                    Thongbao("Đã lưu hóa đơn tại " & aFileName, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End Try
            Else
                Thongbao("Hiện chưa thể in hóa đơn lúc này, hệ thống HDDT đã trả về lỗi sau: " & htmlFile.Data, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Menu version of the PDF print, with the same fallback when no program can open the file;
    ''' Base64 decode and file write errors are still not caught here.
    ''' </summary>
    Private Sub InHDDTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InHDDTToolStripMenuItem.Click
        Dim serviceSV As New ServiceHoaDonVNPT.ServiceHoaDon
        serviceSV.UrlPortalService = UrlPortalService
        serviceSV.UrlPublishService = UrlPublishService

        Dim tableSource As DataView
        Dim fileDownloadName As String
        Dim idTransaction As String = ""
        Dim pdfFile As New ServiceHoaDonVNPT.downloadInvPDFFkeyRespone

        tableSource = grdViewBienLai.DataSource
        If grdViewBienLai.CurrentRow IsNot Nothing Then
            fileDownloadName = tableSource.Item(grdViewBienLai.CurrentRow.Index)("ID_hoa_don_dien_tu").ToString
            idTransaction = tableSource.Item(grdViewBienLai.CurrentRow.Index)("idTransaction")
            pdfFile = serviceSV.downloadInvPDFFkey(idTransaction, usernameVNPT, passVNPT)
            If pdfFile.Status Then
                Dim strDate As String = Date.Now.ToShortDateString()
                Dim time As TimeSpan = Now.TimeOfDay
                Dim aFileName As String = strDate + time.ToString
                aFileName = aFileName + tableSource.Item(grdViewBienLai.CurrentRow.Index)("Ho_ten")
                aFileName = aFileName.Replace("/", "")
                aFileName = aFileName.Replace(".", "")
                aFileName = aFileName.Replace(":", "")
                aFileName = aFileName.Replace(" ", "")
                aFileName = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal), aFileName & ".pdf")
                File.WriteAllBytes(aFileName, Convert.FromBase64String(pdfFile.Data))
                Try
                    Process.Start(aFileName)
                Catch ex As System.ComponentModel.Win32Exception
                    ' No program opens this kind of file here: the file stays where it was saved.
                    Thongbao("Đã lưu hóa đơn tại " & aFileName, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End Try
            Else
                Thongbao("Hiện chưa thể in hóa đơn lúc này", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this method handles ToolStripButton2's Click. It runs the same credential
    ''' check and confirmation as the e-invoice mail flow.
    ''' </summary>
    Private Sub HDDTToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Dim emailHDDT As String = My.Settings.EmailHDDT
        Dim emailHDDT_Pass As String = My.Settings.EmailHDDTPass
        If String.IsNullOrEmpty(emailHDDT) Or String.IsNullOrEmpty(emailHDDT_Pass) Then
            Thongbao("Bạn cần cập nhật thông tin email gửi hóa đơn điện tử", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            frmCapNhatThongTinHoaDon.ShowDialog()
            Return
        End If
        If Thongbao("Bạn có muốn gửi hóa đơn điện tử không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
            Exit Sub
        End If
        GuiMailHoaDonDienTuVNPT(emailHDDT, emailHDDT_Pass)
    End Sub

    ''' <summary>
    ''' Handles the converted-invoice menu item with the same credential check and confirmation,
    ''' then runs the bulk converted-invoice send.
    ''' </summary>
    Private Sub HóaĐơnChuyểnĐổiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HDCDToolStripMenuItem.Click
        Dim emailHDDT As String = My.Settings.EmailHDDT
        Dim emailHDDT_Pass As String = My.Settings.EmailHDDTPass
        If String.IsNullOrEmpty(emailHDDT) Or String.IsNullOrEmpty(emailHDDT_Pass) Then
            Thongbao("Bạn cần cập nhật thông tin email gửi hóa đơn điện tử", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            frmCapNhatThongTinHoaDon.ShowDialog()
            Return
        End If
        If Thongbao("Bạn có muốn gửi hóa đơn chuyển đổi không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
            Exit Sub
        End If
        GuiMailHoaDonChuyenDoiVNPT(emailHDDT, emailHDDT_Pass)
    End Sub

    ''' <summary>
    ''' Handles ToolStripButton3's Click and sends receipt confirmations through GuiXacNhan after
    ''' the credential check and a Yes answer.
    ''' </summary>
    Private Sub XácNhậnToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Dim emailHDDT As String = My.Settings.EmailHDDT
        Dim emailHDDT_Pass As String = My.Settings.EmailHDDTPass
        If String.IsNullOrEmpty(emailHDDT) Or String.IsNullOrEmpty(emailHDDT_Pass) Then
            Thongbao("Bạn cần cập nhật thông tin email gửi xác nhận biên lai", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            frmCapNhatThongTinHoaDon.ShowDialog()
            Return
        End If
        If Thongbao("Bạn có muốn gửi xác nhận biên lai không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
            Exit Sub
        End If
        GuiXacNhan(emailHDDT, emailHDDT_Pass)
    End Sub


    ''' <summary>
    ''' Handles cmdDieuChinhHD. It acts only when HoaDonDienTu_CongTy_TichHop matches the provider
    ''' literal; ToUpper makes the match ignore case.
    ''' </summary>
    Private Sub ToolStripButton5_Click_1(sender As System.Object, e As System.EventArgs) Handles cmdDieuChinhHD.Click
        If HoaDonDienTu_CongTy_TichHop.ToUpper = "VNPT" Then
            Dim strNoiDung As String
            ' cboHDDT index 0 asks about adjusting tuition-fee items only, and index 1 asks about
            ' all items. The chosen text is shown in a Yes/No box.
            Dim iLoai As Integer = cboHDDT.SelectedIndex
            If iLoai = 0 Then
                strNoiDung = "Bạn có muốn chỉ điều chỉnh hóa đơn điện tử với các khoản học phí không?"
            End If
            If iLoai = 1 Then
                strNoiDung = "Bạn có muốn điều chỉnh hóa đơn điện tử với tất cả các khoản không?"
            End If
            If MessageBox.Show(strNoiDung, "Điều chỉnh hóa đơn điện tử", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                ' The adjustment runs only when the answer is Yes.
                DieuChinhHoaDonDienTuVNPT()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles cmdThayTheHD with the same provider check and index-based prompt as the adjustment,
    ''' then replaces the e-invoice on Yes.
    ''' </summary>
    Private Sub ToolStripButton4_Click_1(sender As System.Object, e As System.EventArgs) Handles cmdThayTheHD.Click
        If HoaDonDienTu_CongTy_TichHop.ToUpper = "VNPT" Then
            Dim strNoiDung As String
            Dim iLoai As Integer = cboHDDT.SelectedIndex
            If iLoai = 0 Then
                strNoiDung = "Bạn có muốn chỉ thay thế hóa đơn điện tử với các khoản học phí không?"
            End If
            If iLoai = 1 Then
                strNoiDung = "Bạn có muốn thay thế hóa đơn điện tử với tất cả các khoản không?"
            End If
            If MessageBox.Show(strNoiDung, "Thay thế hóa đơn điện tử", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                ThayTheHoaDonDienTuVNPT()
            End If
        End If
    End Sub
End Class
