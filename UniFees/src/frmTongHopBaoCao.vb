''' <summary>
''' The summary report (named by the second Show_form Case 5214, which the first one shadows): a list of the
''' fee summaries; choosing one opens it.
''' </summary>
Public Class frmTongHopBaoCao
    Inherits Form

    Friend WithEvents lstBaoCao As New ListBox With {.Dock = DockStyle.Fill}
    Friend WithEvents cmdMo As New Button With {.Text = "Mở", .Dock = DockStyle.Bottom}

    Public Sub New()
        Name = "frmTongHopBaoCao"
        Text = "Tổng hợp báo cáo"
        ClientSize = New Size(360, 220)
        lstBaoCao.Items.AddRange({"Tổng hợp thu học phí", "Tổng hợp thu lệ phí", "Tổng hợp học phí theo môn tín chỉ", "Tổng hợp học phí tín chỉ", "Tổng hợp đối trừ học phí"})
        lstBaoCao.SelectedIndex = 0
        Controls.AddRange({lstBaoCao, cmdMo})
    End Sub

    Private Sub cmdMo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMo.Click, lstBaoCao.DoubleClick
        Dim frm As Form = Nothing
        Select Case lstBaoCao.SelectedIndex
            Case 0 : frm = New frmTongHopThuHocPhi
            Case 1 : frm = New frmTongHopThuLePhi
            Case 2 : frm = New frmTongHopThuHocPhiMonTinChi
            Case 3 : frm = New frmTongHopThuHocPhiTinChi
            Case 4 : frm = New frmTongHopDoiTruHocPhi
        End Select
        If frm IsNot Nothing Then
            frm.MdiParent = MdiParent
            frm.Show()
        End If
    End Sub
End Class
