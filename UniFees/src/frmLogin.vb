''' <summary>
''' Sign-in dialog that frmMain_Load shows: Tag = 1 and gobjUser filled on success, Tag = 0 when the
''' user leaves. The last user name is remembered in My.Settings.TenDangNhap.
''' </summary>
Public Class frmLogin
    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Tag = 0
        txtUserName.Text = My.Settings.TenDangNhap
        If txtUserName.Text <> "" Then Me.ActiveControl = txtPassWord
    End Sub

    Private Sub frmLogin_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        Using myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(myBrush, rect)
        End Using
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If txtUserName.Text.Trim = "" Then
            Thongbao("Bạn phải nhập tên đăng nhập !", MsgBoxStyle.Exclamation)
            txtUserName.Focus()
            Exit Sub
        End If
        If Not mdlLogin.DangNhap(txtUserName.Text.Trim, txtPassWord.Text) Then
            Thongbao("Tên đăng nhập hoặc mật khẩu không đúng !", MsgBoxStyle.Critical)
            txtPassWord.Text = ""
            txtPassWord.Focus()
            Exit Sub
        End If
        My.Settings.TenDangNhap = gobjUser.UserName
        My.Settings.Save()
        Me.Tag = 1
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Tag = 0
        Me.Close()
    End Sub
End Class
