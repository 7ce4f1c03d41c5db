Imports System.Windows.Forms
Imports GarviLin.BLL
Imports GarviLin.Entity
Public Class frmCapNhatThongTinHoaDon
  ''' <summary>
  ''' Business-layer object that both reads and writes the invoice settings; it is created anew in
  ''' Load and again on each save rather than shared between them.
  ''' </summary>
  Dim clsBL As GarviLin.BLL.Business.BienLaiThuHoaDonDienTu_BLL
  
  Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

  End Sub

  Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

  End Sub
#Region " Hàm Helper "
  ''' <summary>
  ''' Empties the invoice login, service login, template, serial and service-address boxes, so a
  ''' column that Load finds empty leaves its box blank instead of showing stale text.
  ''' </summary>
  Private Sub ClearText()
    Me.txtTen_dang_nhap_hoa_don.Text = ""
    Me.txtMat_khau_hoa_don.Text = ""
    Me.txtTen_dang_nhap_service_hoa_don.Text = ""
    Me.txtMat_khau_service_hoa_don.Text = ""
    Me.txtPatternVNPT.Text = ""
    Me.txtSerialVNPT.Text = ""
    Me.txtLinkPortalService.Text = ""
    Me.txtLinkBusinessService.Text = ""
  End Sub
#End Region
 
#Region " Xử lý trên form "
  Private Sub FrmCapNhatThongTinHoaDon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    
    Call ClearText()
    clsBL = New GarviLin.BLL.Business.BienLaiThuHoaDonDienTu_BLL()
    ' Settings are looked up by the current user's ID, and only the first returned row is read.
    Dim dt As DataTable = clsBL.Load_HoaDonDienTu(gobjUser.UserID)
    Dim Drow As DataRow = dt.Rows(0)
    ' Each column is copied only when it is non-empty, so an empty stored value keeps the blank
    ' text that ClearText set.
    If Not String.IsNullOrEmpty(Drow("Ten_dang_nhap_hoa_don")) Then
      txtTen_dang_nhap_hoa_don.Text = Drow("Ten_dang_nhap_hoa_don")
    End If
    If Not String.IsNullOrEmpty(Drow("Mat_khau_hoa_don")) Then
      txtMat_khau_hoa_don.Text = Drow("Mat_khau_hoa_don")
    End If
    If Not String.IsNullOrEmpty(Drow("Ten_dang_nhap_service_hoa_don")) Then
      txtTen_dang_nhap_service_hoa_don.Text = Drow("Ten_dang_nhap_service_hoa_don")
    End If
    If Not String.IsNullOrEmpty(Drow("Mat_khau_service_hoa_don")) Then
      txtMat_khau_service_hoa_don.Text = Drow("Mat_khau_service_hoa_don")
    End If
    If Not String.IsNullOrEmpty(Drow("PatternVNPT")) Then
      txtPatternVNPT.Text = Drow("PatternVNPT")
    End If
    If Not String.IsNullOrEmpty(Drow("SerialVNPT")) Then
      txtSerialVNPT.Text = Drow("SerialVNPT")
    End If
    If Not String.IsNullOrEmpty(Drow("LinkPublishService")) Then
      txtLinkPublishService.Text = Drow("LinkPublishService")
    End If
    If Not String.IsNullOrEmpty(Drow("LinkPortalService")) Then
      txtLinkPortalService.Text = Drow("LinkPortalService")
    End If
    If Not String.IsNullOrEmpty(Drow("LinkBusinessService")) Then
      txtLinkBusinessService.Text = Drow("LinkBusinessService")
    End If
    ' The mail account comes from application settings, not from the database row; the mail
    ' password box is filled only when a saved value exists.
    Dim email As String = My.Settings.EmailHDDT
    Dim emailpass As String = My.Settings.EmailHDDTPass
    txtEmail.Text = email
    If Not String.IsNullOrEmpty(emailpass) Then
      txtEmailPass.Text = emailpass
    End If
  End Sub
 
  Private Sub CmdLuuNguoidung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuuNguoidung.Click
    Dim IsNull As Boolean
    Dim LinkBusinessService, LinkPortalService, LinkPublishService, MatKhau_Hoadon, MatKhau_Service_Hoadon, PatternVNPT, SerialVNPT, UserName_Hoadon, UserName_Service_Hoadon As String
    UserName_Hoadon = Me.txtTen_dang_nhap_hoa_don.Text
    MatKhau_Hoadon = Me.txtMat_khau_hoa_don.Text
    UserName_Service_Hoadon = Me.txtTen_dang_nhap_service_hoa_don.Text
    MatKhau_Service_Hoadon = Me.txtMat_khau_service_hoa_don.Text
    LinkPublishService = Me.txtLinkPublishService.Text
    LinkPortalService = Me.txtLinkPortalService.Text
    LinkBusinessService = Me.txtLinkBusinessService.Text
    PatternVNPT = Me.txtPatternVNPT.Text
    SerialVNPT = Me.txtSerialVNPT.Text
    ' Marks the required fields: service user name, service password, publish link, portal link,
    ' pattern and serial. The invoice login, invoice password and business link may be blank; for
    ' example, an empty business link alone still lets the update run.
    IsNull = String.IsNullOrEmpty(UserName_Service_Hoadon) Or _
            String.IsNullOrEmpty(MatKhau_Service_Hoadon) Or _
            String.IsNullOrEmpty(LinkPublishService) Or String.IsNullOrEmpty(LinkPortalService) Or _
            String.IsNullOrEmpty(PatternVNPT) Or String.IsNullOrEmpty(SerialVNPT)

    ' The mail settings are assigned before validation, so they change even when a required field
    ' is blank and the database update is skipped.
    My.Settings.EmailHDDT = txtEmail.Text
    My.Settings.EmailHDDTPass = txtEmailPass.Text

    If IsNull Then
      Call Thongbao("Các thông tin có dấu (*) không thể bỏ trống.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                    "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
    Else
      clsBL = New GarviLin.BLL.Business.BienLaiThuHoaDonDienTu_BLL()
      ' Sends all nine values for the current user in the order the business method expects;
      ' swapping arguments would store them in the wrong columns.
      Dim res As Integer = clsBL.Update_HoaDonDienTu(gobjUser.UserID, UserName_Hoadon, MatKhau_Hoadon, UserName_Service_Hoadon, MatKhau_Service_Hoadon, LinkPublishService, LinkPortalService, PatternVNPT, SerialVNPT, LinkBusinessService)
      ' A positive result counts as success; zero or a negative value shows the failure message.
      If res > 0 Then
        Call Thongbao("Thông tin đã được cập nhật!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
      "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
      Else
        Call Thongbao("Cập nhật thông tin không thành công!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
      "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
      End If
    End If
  End Sub
 
  Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
    Me.Close()
  End Sub
#End Region

  ''' <summary>
  ''' Opens the external account page in the default browser through the shell, without checking
  ''' whether it opened.
  ''' </summary>
  Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    System.Diagnostics.Process.Start("https://myaccount.google.com/lesssecureapps")
  End Sub
End Class
