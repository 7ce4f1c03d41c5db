Imports GarviLin.BLL.Business

''' <summary>Tests the database connection (F2 in frmMain) and says the result.</summary>
Public Class frmTest
    Inherits Form

    Private WithEvents cmdTest As New Button With {.Text = "Kiểm tra kết nối", .Location = New Point(12, 12), .Size = New Size(160, 28)}
    Private WithEvents cmdClose As New Button With {.Text = "Đóng", .Location = New Point(180, 12), .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}
    Friend lblKetQua As New Label With {.Location = New Point(12, 52), .Size = New Size(360, 60)}

    Public Sub New()
        Text = "Kiểm tra kết nối cơ sở dữ liệu"
        ClientSize = New Size(384, 124)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        CancelButton = cmdClose
        Controls.AddRange(New Control() {cmdTest, cmdClose, lblKetQua})
    End Sub

    Private Sub cmdTest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTest.Click
        Try
            Dim objDanhMuc As New DanhMuc_BLL
            objDanhMuc.LoadDanhMuc("SELECT 1")
            lblKetQua.Text = "Kết nối cơ sở dữ liệu thành công."
            Thongbao(lblKetQua.Text)
        Catch ex As Exception
            lblKetQua.Text = "Không kết nối được cơ sở dữ liệu: " & ex.Message
            Thongbao(lblKetQua.Text)
        End Try
    End Sub
End Class
