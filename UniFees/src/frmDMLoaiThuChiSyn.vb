''' <summary>
''' Merges the checked income/expense categories into one main category. The caller must open the
''' dialog through the ShowDialog overload, which stores the main ID and the category view before
''' Load runs. Load_data then fills the combo with the main category and fills the grid with a
''' filtered copy of the other categories. Save goes through the checked grid rows and calls
''' Syn_LoaiThuChi for each one. A category is deleted only when that call returns nonzero, and
''' every deletion is added to one log entry.
''' </summary>
Public Class frmDMLoaiThuChiSyn
    Dim mID_thu_chi_chinh As Integer = 0
    Dim mdvKhoanThu As DataView
    Dim Loader As Boolean = False

    ''' <summary>
    ''' Without this overload mdvKhoanThu stays Nothing, so Load_data would throw when it reads
    ''' mdvKhoanThu.Table.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal ID_thu_chi_chinh As Integer, ByVal dvKhoanThu As DataView)
        Me.mID_thu_chi_chinh = ID_thu_chi_chinh
        Me.mdvKhoanThu = dvKhoanThu
        Me.ShowDialog()
    End Sub

    Private Sub frmLoaiThuChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mdlCommon.SetUpDataGridView(grdViewLoaiThuChi)
        Load_data()
        Loader = True
    End Sub

    Private Sub frmLapDanhSachThuKhac_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        Dim myBrush As Brush
        Dim theRectangle As New Rectangle(0, 0, Me.Width, Me.Height)
        ' An angle of 90 draws the gradient vertically, from gBgColor1 at the top to gBgColor2 at
        ' the bottom.
        myBrush = New Drawing2D.LinearGradientBrush(theRectangle, gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(myBrush, 0, 0, Me.Width, Me.Height)
        myBrush.Dispose()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim mLoaiThuChiBLL As New GarviLin.BLL.Business.LoaiThuChi_BLL
            ' This is the grid's filtered and sorted copy, so hidden rows and the main category
            ' are never visited. This local dv hides the form field of the same name.
            Dim dv As DataView = grdViewLoaiThuChi.DataSource
            Dim mIs_update As Boolean = False
            Dim noidung As String = "Xóa đồng bộ danh mục khoản thu, gồm khoản thu: "
            For iloop As Integer = 0 To dv.Count - 1
                If (CBool(dv(iloop)("Chon"))) Then
                    ' A failure on one row only shows a message, and the loop goes on with the
                    ' next checked row.
                    Try
                        mIs_update = mLoaiThuChiBLL.Syn_LoaiThuChi(Me.mID_thu_chi_chinh, dv(iloop)("ID_thu_chi")) <> 0
                        If (mIs_update = True) Then
                            mLoaiThuChiBLL.Delete_LoaiThuChi(dv(iloop)("ID_thu_chi"))
                            noidung = noidung & dv(iloop)("Ten_thu_chi").ToString & ", ID_thu_chi=" & dv(iloop)("ID_thu_chi").ToString & ", "
                        End If
                    Catch ex As Exception
                        Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
                    End Try

                End If
            Next
            ' The log entry and the success message come even if no row was merged or some rows
            ' failed.
            SaveLog(LoaiSuKien.Xoa, noidung)
            Thongbao("Bạn đã đồng bộ thành công loại thu chi !", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
            Me.Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
#Region "Function Lib"
    Dim mIdx As Integer = 0
    Dim dv As DataView
    Public Sub Load_data()
        ' The rows are copied so the filter and sort set below leave the caller's view untouched.
        Dim dsData As DataTable = mdvKhoanThu.Table.Copy
        FillCombo(Me.cmbKhoanThu, mdvKhoanThu, "ID_thu_chi", "Ten_thu_chi")
        Me.cmbKhoanThu.SelectedValue = mID_thu_chi_chinh

        ' With main ID 5 the filter is "ID_thu_chi<>5", so the main category cannot be merged into
        ' itself.
        ' The caller's filter is kept too: rows it hides have no Chon value, and CBool(DBNull) would stop Save.
        dsData.DefaultView.RowFilter = If(mdvKhoanThu.RowFilter <> "", "(" & mdvKhoanThu.RowFilter & ") AND ", "") & "ID_thu_chi<>" & mID_thu_chi_chinh.ToString
        dsData.DefaultView.Sort = "Ten_thu_chi"
        Me.grdViewLoaiThuChi.DataSource = dsData.DefaultView
    End Sub
#End Region
End Class
