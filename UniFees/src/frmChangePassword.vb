Imports GarviLin.BLL.Business

''' <summary>The signed-in user changes the password (Show_form 531, and frmMain_Load when the password is not safe).</summary>
Public Class frmChangePassword
    Private Sub frmChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUserName.Text = gobjUser.UserName
        Me.ActiveControl = txtPassWordOld
    End Sub

    Private Sub frmChangePassword_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        Using myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(myBrush, rect)
        End Using
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If txtPassWordNew.Text <> txtPassWordConfirm.Text Then
            Thongbao("Mật khẩu mới nhập lại không khớp !", MsgBoxStyle.Exclamation)
            txtPassWordConfirm.Focus()
            Exit Sub
        End If
        If Not UniSoftSecurity.ValidatePasswordSafe(txtPassWordNew.Text) Then
            Thongbao("Mật khẩu mới chưa an toàn: cần ít nhất 8 ký tự, có chữ hoa, chữ thường, chữ số và ký tự đặc biệt !", MsgBoxStyle.Exclamation)
            txtPassWordNew.Focus()
            Exit Sub
        End If
        If Not New NguoiDung_BLL().DoiMatKhau(gobjUser.UserName, txtPassWordOld.Text, txtPassWordNew.Text) Then
            Thongbao("Mật khẩu cũ không đúng !", MsgBoxStyle.Critical)
            txtPassWordOld.Focus()
            Exit Sub
        End If
        gobjUser.PassWord = txtPassWordNew.Text
        SaveLog(LoaiSuKien.Sua, "Đổi mật khẩu người dùng " & gobjUser.UserName)
        Thongbao("Đã đổi mật khẩu.")
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
