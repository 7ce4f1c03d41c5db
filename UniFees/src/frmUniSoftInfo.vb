''' <summary>Help > Info: the program's name, version and the unit it is licensed to.</summary>
Public Class frmUniSoftInfo
    Inherits Form

    Friend lblThongTin As New Label With {.Location = New Point(12, 12), .Size = New Size(400, 90)}
    Private WithEvents cmdClose As New Button With {.Text = "Đóng", .Location = New Point(322, 110), .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Thông tin phần mềm"
        ClientSize = New Size(424, 150)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        CancelButton = cmdClose
        lblThongTin.Text = "UniFees - Phần mềm quản lý học phí" & vbCrLf & _
                           "Phiên bản: " & UCheckVersion() & vbCrLf & _
                           "Đơn vị sử dụng: " & gTen_truong & If(gDon_vi_su_dung <> "", " (" & gDon_vi_su_dung & ")", "")
        Controls.AddRange(New Control() {lblThongTin, cmdClose})
    End Sub
End Class
