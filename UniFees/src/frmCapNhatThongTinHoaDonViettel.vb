' Edits and tests one stored electronic-invoice integration configuration: connection credentials,
' template code, invoice series, API link, seller details and supplier name. On load the form
' fills its boxes from the first row returned by the BLL list call. Saving checks the required
' fields, then updates that first row by its ID, or inserts a row when none exists. The login and
' test-invoice buttons reload the stored row instead of reading the boxes, so edits must be saved
' before they take effect there. The supplier name in Doi_tac_tich_hop starts as "Viettel", is
' replaced by any non-empty stored Supplier, and selects which provider service handles each call.
Imports System.Drawing.Drawing2D
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity
Imports GarviLin.UniLibrary
Public Class frmCapNhatThongTinHoaDonViettel
    ''' <summary>
    ''' This is the supplier used when no stored row names one. The check and test handlers
    ''' overwrite it, so it keeps the last non-empty stored value for as long as the form is open.
    ''' </summary>
    Private Doi_tac_tich_hop As String = "Viettel"

    ''' <summary>
    ''' Only the five connection boxes are reset here; the seller detail boxes are not touched.
    ''' </summary>
    Private Sub ClearText()
        txtUserName.Text = ""
        txtPassWord.Text = ""
        txttemplateCode.Text = ""
        txtinvoiceSeries.Text = ""
        txtLinkAPI.Text = ""
    End Sub
    Private Sub FrmCapNhatThongTinHoaDon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearText()
        Dim objectBO = New HoaDonDienTuViettelCauHinh_BLL
        Dim dt = objectBO.Load_HoaDonDienTuViettelCauHinh_List()
        ' The default is shown first, so with no saved row the supplier box still reads "Viettel".
        cmbSupplier.Text = Doi_tac_tich_hop
        ' Only row 0 is read and any further rows are ignored, which matches the save handler
        ' updating row 0 by its ID.
        If dt.Rows.Count > 0 Then
            Dim r = dt.Rows(0)
            ' Each box is filled only when the stored value is non-empty, so a blank column leaves
            ' the box as it was after ClearText.
            If (Not String.IsNullOrEmpty(r("UserName"))) Then txtUserName.Text = r("UserName").ToString()
            If (Not String.IsNullOrEmpty(r("PassWord"))) Then txtPassWord.Text = r("PassWord").ToString()
            If (Not String.IsNullOrEmpty(r("templateCode"))) Then txttemplateCode.Text = r("templateCode").ToString()
            If (Not String.IsNullOrEmpty(r("invoiceSeries"))) Then txtinvoiceSeries.Text = r("invoiceSeries").ToString()
            If (Not String.IsNullOrEmpty(r("LinkAPI"))) Then txtLinkAPI.Text = r("LinkAPI").ToString()
            If (Not String.IsNullOrEmpty(r("sellerLegalName"))) Then txtsellerLegalName.Text = r("sellerLegalName").ToString()
            If (Not String.IsNullOrEmpty(r("sellerAddressLine"))) Then txtsellerAddressLine.Text = r("sellerAddressLine").ToString()
            If (Not String.IsNullOrEmpty(r("sellerTaxCode"))) Then txtsellerTaxCode.Text = r("sellerTaxCode").ToString()
            If (Not String.IsNullOrEmpty(r("sellerPhoneNumber"))) Then txtsellerPhoneNumber.Text = r("sellerPhoneNumber").ToString()
            If (Not String.IsNullOrEmpty(r("sellerEmail"))) Then txtsellerEmail.Text = r("sellerEmail").ToString()
            If (Not String.IsNullOrEmpty(r("sellerBankName"))) Then txtsellerBankName.Text = r("sellerBankName").ToString()
            If (Not String.IsNullOrEmpty(r("sellerBankAccount"))) Then txtsellerBankAccount.Text = r("sellerBankAccount").ToString()
            ' Supplier is assigned without the emptiness check, so an empty stored supplier leaves
            ' the combo box blank.
            cmbSupplier.Text = r("Supplier").ToString()
        End If
    End Sub

    Private Sub frmCapNhatThongTinHoaDonViettel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The vertical gradient (90 degrees) spans the form's full width and height, and the brush
        ' is disposed after each paint to release its GDI handle.
        Dim oImageBrush As Brush = New LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(oImageBrush, 0, 0, Me.Width, Me.Height)
        oImageBrush.Dispose()
    End Sub

    ''' <summary>
    ''' A form-level KeyDown only receives keys typed in child controls when the form's KeyPreview
    ''' is enabled.
    ''' </summary>
    Private Sub frmCapNhatThongTinHoaDonViettel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub CmdLuuNguoidung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuuNguoidung.Click
        Try
            ' The entity takes every box as typed, including the supplier combo text, so untrimmed
            ' spaces are kept.
            Dim objectEntity = New HoaDonDienTuViettelCauHinh
            objectEntity.UserName = txtUserName.Text
            objectEntity.PassWord = txtPassWord.Text
            objectEntity.templateCode = txttemplateCode.Text
            objectEntity.invoiceSeries = txtinvoiceSeries.Text
            objectEntity.LinkAPI = txtLinkAPI.Text
            objectEntity.sellerLegalName = txtsellerLegalName.Text
            objectEntity.sellerAddressLine = txtsellerAddressLine.Text
            objectEntity.sellerTaxCode = txtsellerTaxCode.Text
            objectEntity.sellerPhoneNumber = txtsellerPhoneNumber.Text
            objectEntity.sellerEmail = txtsellerEmail.Text
            objectEntity.sellerBankName = txtsellerBankName.Text
            objectEntity.sellerBankAccount = txtsellerBankAccount.Text
            objectEntity.Supplier = cmbSupplier.Text
            ' bRequiredOK is True when any of the eight starred fields is empty. Phone, email,
            ' bank name, bank account and supplier may be left blank. Or evaluates every test,
            ' which only costs a few string checks.
            Dim bRequiredOK = String.IsNullOrEmpty(objectEntity.UserName) Or String.IsNullOrEmpty(objectEntity.PassWord) Or String.IsNullOrEmpty(objectEntity.templateCode) Or
                String.IsNullOrEmpty(objectEntity.invoiceSeries) Or String.IsNullOrEmpty(objectEntity.LinkAPI) Or String.IsNullOrEmpty(objectEntity.sellerLegalName) Or
                String.IsNullOrEmpty(objectEntity.sellerAddressLine) Or String.IsNullOrEmpty(objectEntity.sellerTaxCode)
            If (bRequiredOK) Then
                Thongbao("Các thông tin có dấu (*) không thể bỏ trống.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim objectBO = New HoaDonDienTuViettelCauHinh_BLL
                ' The list is reloaded here to choose between update and insert. For example, the
                ' first save on an empty table inserts a row, and each later save finds that row
                ' and updates it using CInt of its ID column.
                Dim dt = objectBO.Load_HoaDonDienTuViettelCauHinh_List()
                If dt.Rows.Count > 0 Then
                    objectBO.Update_HoaDonDienTuViettelCauHinh(objectEntity, CInt(dt.Rows(0)("ID")))
                Else
                    objectBO.Insert_HoaDonDienTuViettelCauHinh(objectEntity)
                End If
                Thongbao("Thông tin đã được cập nhật!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            ' Exceptions from the BLL calls are shown as a message, and the form stays open with
            ' the user's edits intact.
            Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdCheckLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckLogin.Click
        Try
            Dim objectBO = New HoaDonDienTuViettelCauHinh_BLL
            Dim dt = objectBO.Load_HoaDonDienTuViettelCauHinh_List()
            If dt.Rows.Count > 0 Then
                ' The stored Supplier replaces the current name only when non-empty, so a blank
                ' value keeps the previous or default supplier.
                If (Not dt.Rows(0)("Supplier").ToString() = "") Then
                    Doi_tac_tich_hop = dt.Rows(0)("Supplier").ToString()
                End If
                Dim bResult As Boolean
                Dim pzAuthor As String
                ' Both sides are upper-cased, so matching ignores case; for example, a stored
                ' "bkav" matches "BKAV". For "VNPT" or an unknown name no branch assigns anything,
                ' so bResult stays False and the failure message is shown with empty error text.
                Select Case Doi_tac_tich_hop.ToUpper()
                    Case "Viettel".ToUpper()
                        Dim serviceCallObject = New ServiceHoadonViettel.InvoiceCreate
                        ' Login receives the saved DataRow, not the text boxes. pzAuthorization is
                        ' read afterwards and supplies the error text if the login fails.
                        bResult = serviceCallObject.Login(dt.Rows(0))
                        pzAuthor = serviceCallObject.pzAuthorization
                    Case "BKAV".ToUpper()
                        Dim serviceCallObject = New ServiceHoaDonBKAV.InvoiceCreate
                        bResult = serviceCallObject.Login(dt.Rows(0))
                        pzAuthor = serviceCallObject.pzAuthorization
                    Case "VNPT".ToUpper()
                End Select
                If (bResult) Then
                    Thongbao("Đăng nhập đến hệ thống hóa đơn điện tử của " & Doi_tac_tich_hop & " thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Else
                    Thongbao("Đăng nhập đến hệ thống hóa đơn điện tử của " & Doi_tac_tich_hop & " không thành công, bạn kiểm tra lại thông tin Link API, Tên tài khoản, mật khẩu. Lỗi đăng nhập như sau: " & pzAuthor, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                ' Without a saved row there is nothing to log in with, so the user is asked to
                ' save the configuration first.
                Thongbao("Bạn phải lưu thông tin cấu hình tích hợp với đối tác hóa đơn !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdTestCreateInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTestCreateInvoice.Click
        Try
            Dim objectBO = New HoaDonDienTuViettelCauHinh_BLL
            Dim dt = objectBO.Load_HoaDonDienTuViettelCauHinh_List()
            Dim errCode As String = ""
            Dim description As String = ""
            ' bCalled records whether a provider branch ran. Without it, the VNPT or unknown case
            ' would leave errCode empty and be reported as a success.
            Dim bCalled As Boolean = False
            If dt.Rows.Count > 0 Then
                If (Not dt.Rows(0)("Supplier").ToString() = "") Then
                    Doi_tac_tich_hop = dt.Rows(0)("Supplier").ToString()
                End If
                Select Case Doi_tac_tich_hop.ToUpper()
                    Case "Viettel".ToUpper()
                        Dim serviceCallObject = New ServiceHoadonViettel.InvoiceCreate
                        Dim result = New ServiceHoadonViettel.InvoiceResult
                        ' The freshly created InvoiceResult is replaced by the returned one, whose
                        ' errorCode and description decide the message below.
                        result = serviceCallObject.TestCreateInvoice(dt.Rows(0))
                        bCalled = True
                        errCode = result.errorCode
                        description = result.description
                    Case "BKAV".ToUpper()
                        Dim serviceCallObject = New ServiceHoaDonBKAV.InvoiceCreate
                        Dim result = New ServiceHoaDonBKAV.InvoiceResult
                        result = serviceCallObject.TestCreateInvoice(dt.Rows(0))
                        bCalled = True
                        errCode = result.errorCode
                        description = result.description
                    Case "VNPT".ToUpper()
                End Select

                ' Success is judged by a completed provider call with an empty errorCode. Otherwise
                ' the provider's description is shown.
                If (bCalled AndAlso errCode = "") Then
                    Thongbao("Đã kiểm thử tạo hóa đơn của đối tác " & Doi_tac_tich_hop & " thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Else
                    Thongbao("Tạo hóa đơn điện tử của đối tác " & Doi_tac_tich_hop & " không thành công, bạn kiểm tra lại thông tin Link API, Tên tài khoản, mật khẩu. Lỗi tạo hóa đơn như sau: " & description, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                ' Like the login check, the test needs a saved row and reads nothing from the
                ' boxes.
                Thongbao("Bạn phải lưu thông tin cấu hình tích hợp với đối tác hóa đơn !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        ' Closing does not prompt, so any unsaved edits in the boxes are discarded.
        Me.Close()
    End Sub
End Class
