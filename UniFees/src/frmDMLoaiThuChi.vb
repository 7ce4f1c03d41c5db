' Shows records from LoaiThuChi_BLL in a grid and lets the user add, edit, delete and sync them
' through a detail panel of two text boxes, two option buttons and four check boxes. Load_data
' fills the grid. Moving the current cell runs Fill_Data, which copies that row into the panel and
' into mID_thu_chi, the key that Delete, Save and Sync act on. Add and Edit put the panel into
' input mode through Enabled_Control and Visible_Button. Save writes through the business layer
' and reloads the grid, while Cancel restores the current row. mEdit, set by Add or Edit, decides
' whether Save inserts or updates, and Loader keeps Fill_Data from running until form load has
' finished.
Imports GarviLin.Entity
Imports GarviLin.Entity.Entity
Imports GarviLin.Common.Utility
Imports GarviLin.BLL
Imports GarviLin.BLL.Business

Public Class frmDMLoaiThuChi
    ''' <summary>
    ''' True after Edit and False after Add, Save or Cancel; cmdSave_Click reads it to choose
    ''' Update_LoaiThuChi over Insert_LoaiThuChi.
    ''' </summary>
    Private mEdit As Boolean = False
    ''' <summary>
    ''' Key of the row last copied into the panel by Fill_Data; it stays at its last value when the
    ''' grid is empty, because Fill_Data exits early.
    ''' </summary>
    Private mID_thu_chi As Integer = 0
    Private mTen_thu_chi As String = ""
#Region "Page Load"
    ''' <summary>
    ''' Stays False while Load_data first binds the grid, so grdViewLoaiThuChi_CurrentCellChanged
    ''' ignores the cell changes raised by that binding.
    ''' </summary>
    Private Loader As Boolean = False
    Private mIdx As Integer = 0
    ''' <summary>
    ''' View returned by the latest Load_data, already filtered and numbered; it is the grid's
    ''' DataSource.
    ''' </summary>
    Private dv As DataView
    Private Sub frmLoaiThuChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetQuyenTruyCap(cmdSave, cmdAdd, cmdEdit, cmdDelete)
        'Load Font - Color
        SetUpDataGridView(grdViewLoaiThuChi)
        Load_data()
        'Chức năng button
        Enabled_Control(False)
        SetQuyenTruyCap(cmdSave, cmdAdd, cmdEdit, cmdDelete)
        Loader = True
        ' Binding the grid above ran while Loader was False, so the first row was never loaded and
        ' Delete or Edit+Save right after opening acted on ID 0: load the current row now.
        Fill_Data()
    End Sub
#End Region

#Region "Paint"
    Private Sub frmLapDanhSachThuKhac_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        ' The 90-degree angle makes the gradient run vertically, from gBgColor1 at the top to
        ' gBgColor2 at the bottom; Using disposes the brush after each paint.
        Using br As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub
#End Region

#Region "Button Command"
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            'Xóa dữ liệu trong các control
            Call Clear_Control()

            'Enabled các control
            Call Visible_Button(False)
            Call Enabled_Control(True)

            ' False makes the next Save insert a new record rather than update mID_thu_chi.
            mEdit = False

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Try
            'Enable button
            Call Enabled_Control(True)
            Call Visible_Button(False)

            ' The grid is locked while editing so the current row, and with it mID_thu_chi, cannot
            ' change before Save or Cancel.
            Me.grdViewLoaiThuChi.Enabled = False

            mEdit = True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            ' Only group -1 may delete; every other group gets the message and returns before any
            ' confirmation is asked.
            If gobjUser.UserGroup <> -1 Then
                Call Thongbao("Bạn không có quyền xóa loại thu chi này, Quản trị hệ thống mới được phép xóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            If Thongbao("Bạn có muốn xóa loại thu chi này không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
                Exit Sub
            End If

            'Kiem tra khoan thu co duoc su dung ko
            With New LoaiThuChi_BLL
                ' A type that is still in use is refused before Delete_LoaiThuChi is called, so
                ' nothing is removed.
                If .CheckUsed_LoaiThuChi(mID_thu_chi) Then
                    Thongbao("Khoản thu này đã được sử dụng, bạn không thể xóa được", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If

                .Delete_LoaiThuChi(mID_thu_chi)
                'Save Log action
                SaveLog(LoaiSuKien.Xoa, "Xóa danh mục khoản thu " & Me.txtTen_thu_chi.Text & ", ID_thu_chi=" & mID_thu_chi.ToString)

                ' With Loader already True, rebinding raises CurrentCellChanged, so Fill_Data
                ' reloads the panel and mID_thu_chi from the new current row.
                Call Load_data()
                Call Thongbao("Bạn đã xóa thành công loại thu chi.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End With
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdSyn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSyn.Click
        Try
            Dim frmDMLoaiThuChiSyn As New frmDMLoaiThuChiSyn
            Dim dvLTC As DataView = CType(grdViewLoaiThuChi.DataSource, DataView)
            ' If the grid has no current cell, this line throws and the Catch shows the exception
            ' message.
            Dim numRow As Integer = Me.grdViewLoaiThuChi.CurrentCell.RowIndex
            If numRow >= 0 Then
                Dim mIdLTC As Integer = dvLTC(numRow)("ID_thu_chi")
                'Call frm 
                frmDMLoaiThuChiSyn.ShowDialog(mIdLTC, dvLTC)
                ' Dispose runs once the modal dialog returns, and the grid is then reloaded to
                ' show any changes the sync made.
                frmDMLoaiThuChiSyn.Dispose()
                Load_data()
            Else
                Thongbao("Bạn phải chọn một khoản thu để đồng bộ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If CheckInputData() = False Then Exit Sub

            With New LoaiThuChi_BLL
                Dim lItem As New GarviLin.Entity.Entity.LoaiThuChi

                'Thong tin loai thu chi
                lItem.ID_thu_chi = mID_thu_chi
                lItem.Ten_thu_chi = txtTen_thu_chi.Text.Trim
                ' A blank or non-numeric amount is stored as 0. A numeric one is rounded by CInt,
                ' so "12.6" becomes 13, and a value beyond the Integer range throws
                ' OverflowException, which the Catch reports without saving.
                If txtSo_tien.Text.Trim = "" Or Not IsNumeric(txtSo_tien.Text.Trim) Then
                    lItem.So_tien = 0
                Else
                    lItem.So_tien = CInt(txtSo_tien.Text.Trim)
                End If
                lItem.Hoc_phi = chkHoc_phi.Checked
                lItem.Kinh_phi_DT = chkKinh_phi_dao_tao.Checked
                lItem.Hoc_lai = chkHoc_lai.Checked
                ' optThu and optChi are kept opposite, so one Boolean records which of the two is
                ' selected.
                lItem.Thu_chi = optThu.Checked
                lItem.Thi_lai = chkThi_lai.Checked

                'Chọn sửa hoac them moi
                If mEdit = True Then
                    .Update_LoaiThuChi(lItem, mID_thu_chi)
                    'Save Log action
                    SaveLog(LoaiSuKien.Sua, "Cập nhật danh mục khoản thu " & lItem.Ten_thu_chi & ", ID_thu_chi=" & mID_thu_chi.ToString)
                Else
                    Dim So_luong As Integer = 0

                    So_luong = .Insert_LoaiThuChi(lItem)
                    'Save Log action
                    SaveLog(LoaiSuKien.Them, "Thêm danh mục khoản thu " & lItem.Ten_thu_chi)
                End If

            End With

            'Load du lieu
            Load_data()

            'Hiển thị các button
            Call Visible_Button(True)

            'Enable các control
            Call Enabled_Control(False)

            'Thông báo 
            Call Thongbao("Bạn đã cập nhật thành công loại thu chi !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

            ' Reached only after a successful write; on an exception the panel and the locked grid
            ' stay in input mode so the user can retry or cancel.
            Me.grdViewLoaiThuChi.Enabled = True
            'Gán edit=false
            mEdit = False
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            'Hiển thị các button
            Call Visible_Button(True)

            'Enable các control
            Call Enabled_Control(False)

            'Hiển thị dữ liệu
            Call Fill_Data()

            Me.grdViewLoaiThuChi.Enabled = True
            'Gán edit=false
            mEdit = False

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub
#End Region

#Region "Member Function"
    '---------------------------------------------------
    'Dien giai : Load du lieu tren luoi
    '---------------------------------------------------
    Public Sub Load_data()
        Dim obj As New LoaiThuChi_BLL
        dv = obj.Load_LoaiThuChi.DefaultView
        ' For this one value of gDon_vi_su_dung, rows whose Khoan_thu_ktx is not 0 are hidden from
        ' the grid.
        If gDon_vi_su_dung = "PELVILIO" Then
            dv.RowFilter = "Khoan_thu_ktx=0"
        End If
        'Phối dv 
        Dim dt As DataTable = dv.Table
        ' STT and Chon are added to the table behind the view, so every later row access through
        ' dv sees them.
        dt.Columns.Add("STT", GetType(Integer))
        dt.Columns.Add("Chon", GetType(Boolean))
        grdViewLoaiThuChi.DataSource = dv

        ' Numbering follows the filtered view order. If 5 rows load and 2 are filtered out, the 3
        ' visible rows get STT 1, 2 and 3, and the hidden rows keep no STT.
        For i As Integer = 0 To dv.Count - 1
            dv(i)("STT") = i + 1
            dv(i)("Chon") = False
        Next

    End Sub

    '-----------------------------------------------------
    'Purpose: Kiem tra du lieu nhap
    '-----------------------------------------------------
    Private Function CheckInputData() As Boolean
        ' Holds the first invalid control, so focus goes to it after the single combined message.
        Dim myctl As Control = Nothing

        If ErrorProvider1 IsNot Nothing Then ErrorProvider1.Dispose()

        If txtTen_thu_chi.Text.Trim = "" Then
            SetErrPro(txtTen_thu_chi, ErrorProvider1, "Bạn hãy nhập tên thu chi !", ErrorIconAlignment.MiddleLeft)
            If myctl Is Nothing Then
                myctl = txtTen_thu_chi
            End If
        End If
        If Not (myctl Is Nothing) Then
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            myctl.Focus()
            Return False
        End If
        Return True
    End Function

    '-----------------------------------------------------
    'Purpose: Hien thi du lieu len form 
    '-----------------------------------------------------
    Private Sub Fill_Data()
        Try
            ' This local dv hides the form's field of the same name and reads whatever view the
            ' grid is bound to now.
            Dim dv As New DataView
            dv = CType(Me.grdViewLoaiThuChi.DataSource, DataView)
            If dv.Count = 0 Then
                Exit Sub
            End If
            ' The grid is bound to this same view, so the grid row index addresses the matching
            ' DataView row.
            mIdx = Me.grdViewLoaiThuChi.CurrentRow.Index
            'Get We Save To update
            mID_thu_chi = dv(mIdx).Item("ID_thu_chi")

            txtTen_thu_chi.Text = dv(mIdx).Item("Ten_thu_chi")
            txtSo_tien.Text = dv(mIdx).Item("So_tien")

            If dv(mIdx).Item("Thu_chi") Then
                optThu.Checked = True
                optChi.Checked = False
            Else
                optThu.Checked = False
                optChi.Checked = True
            End If

            ' All four boxes are cleared first, then set in this order. Each change runs
            ' chkHoc_phi_CheckedChanged, so a row with both Hoc_lai and Hoc_phi true ends with
            ' only chkHoc_phi checked.
            chkHoc_lai.Checked = False
            chkThi_lai.Checked = False
            chkHoc_phi.Checked = False
            chkKinh_phi_dao_tao.Checked = False
            If dv(mIdx).Item("Hoc_lai") Then
                chkHoc_lai.Checked = True
            End If
            If dv(mIdx).Item("Thi_lai") Then
                chkThi_lai.Checked = True
            End If
            If dv(mIdx).Item("Hoc_phi") Then
                chkHoc_phi.Checked = True
            End If
            If dv(mIdx).Item("Kinh_phi_DT") Then
                chkKinh_phi_dao_tao.Checked = True
            End If

        Catch ex As Exception
        End Try

    End Sub


    ' Enable control
    Private Sub Enabled_Control(ByVal f As Boolean)
        txtTen_thu_chi.Enabled = f
        txtSo_tien.Enabled = f
        optThu.Enabled = f
        optChi.Enabled = f
        chkHoc_phi.Enabled = f
        chkKinh_phi_dao_tao.Enabled = f
        chkThi_lai.Enabled = f
        chkHoc_lai.Enabled = f
    End Sub

    ' Enable button
    Private Sub Visible_Button(ByVal f As Boolean)
        ' Browse mode (f True) shows Add, Edit, Delete and Sync and hides Cancel and Save; input
        ' mode does the reverse.
        cmdAdd.Visible = f
        cmdEdit.Visible = f
        cmdDelete.Visible = f
        cmdSyn.Visible = f
        cmdCancel.Visible = Not (f)
        cmdSave.Visible = Not (f)
    End Sub

    ' Clear data in contol 
    Private Sub Clear_Control()
        txtTen_thu_chi.Text = ""
        txtSo_tien.Text = ""
        ' A new entry starts with optThu selected and every check box cleared.
        optThu.Checked = True
        optChi.Checked = False
        chkHoc_phi.Checked = False
        chkKinh_phi_dao_tao.Checked = False
        chkThi_lai.Checked = False
        chkHoc_lai.Checked = False
    End Sub
#End Region

    Private Sub grdViewLoaiThuChi_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewLoaiThuChi.CurrentCellChanged
        Try
            If Not (Loader) Then
                Exit Sub
            End If
            Call Fill_Data()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub


    ''' <summary>
    ''' A single handler serves all four boxes and decides by state, not by which box was clicked.
    ''' Changing a box inside it raises the event again, and each nested pass repeats the same
    ''' checks.
    ''' </summary>
    Private Sub chkHoc_phi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHoc_lai.CheckedChanged, chkHoc_phi.CheckedChanged, chkKinh_phi_dao_tao.CheckedChanged, chkThi_lai.CheckedChanged
        Try
            ' Hoc_phi checked clears the other three boxes, so it is always checked alone.
            If chkHoc_phi.Checked Then
                chkKinh_phi_dao_tao.Checked = False
                chkHoc_lai.Checked = False
                chkThi_lai.Checked = False
            Else
                If chkKinh_phi_dao_tao.Checked Then
                    chkHoc_phi.Checked = False
                Else
                    ' While Hoc_lai is checked, Thi_lai is cleared. If the user checks Thi_lai
                    ' with Hoc_lai on, this branch runs and unchecks Thi_lai again.
                    If chkHoc_lai.Checked Then
                        chkHoc_phi.Checked = False
                        chkThi_lai.Checked = False
                    Else
                        ' Thi_lai alone clears Kinh_phi_dao_tao. Kinh_phi_dao_tao with Hoc_lai can
                        ' both stay checked, because the Kinh_phi_dao_tao branch above only clears
                        ' Hoc_phi.
                        If chkThi_lai.Checked Then
                            chkKinh_phi_dao_tao.Checked = False
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
