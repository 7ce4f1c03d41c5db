Imports UniFees

''' <summary>Screens whose layout comes from their .resx: no visible control hides another, and the class filter bar lies across the top.</summary>
Public Class LayoutTests
    <Theory>
    <InlineData(GetType(frmLapDanhSachKhoanNopNienChe), 523)>
    <InlineData(GetType(frmLapDanhSachKhoanThuTinChi), 524)>
    <InlineData(GetType(frmBienLaiThuChiList), 525)>
    <InlineData(GetType(frmLapDanhSachKhoanThuHocLaiThiLai), 5211)>
    <InlineData(GetType(frmLapDanhSachKhoanThuNienCheNganh2), 5217)>
    Public Sub Screen_ShowsEveryControlUncovered(ByVal t As Type, ByVal id As Integer)
        TestLogin.SignInAdmin(id)
        Using box As New MsgBoxCloser(), f As Form = CType(Activator.CreateInstance(t), Form)
            f.Show()
            Application.DoEvents()
            Dim shown As List(Of Control) = f.Controls.Cast(Of Control)().Where(Function(c) c.Visible AndAlso c.Dock = DockStyle.None).ToList()
            For Each a As Control In shown
                For Each b As Control In shown
                    If a IsNot b Then
                        Dim r As Rectangle = Rectangle.Intersect(a.Bounds, b.Bounds)
                        Assert.False(r.Width > 3 AndAlso r.Height > 3, a.Name & " covers " & b.Name)
                    End If
                Next
            Next
            Dim bar As Control = shown.First(Function(c) c.GetType().Name.StartsWith("HeKhoaKhoa"))
            Assert.True(bar.Width > 1000 AndAlso bar.Top < 40, bar.Name & " " & bar.Bounds.ToString())
            Assert.Empty(box.Texts)
        End Using
    End Sub
End Class
