Imports GarviLin.BLL.Business

Partial Public Module mdlCommon
    ''' <summary>
    ''' Sets a print button's menu of reports up from the settings of frmThietLapHienThiBaoCao: each report of
    ''' the menu is registered for the screen (shown by default) and hidden when the settings say so.
    ''' cmdPrint2 (usually Nothing) is a second print button of the same screen.
    ''' </summary>
    Public Sub ThietLapHienThiBaoCao(ByVal cmdPrint As ToolStripDropDownItem, Optional ByVal cmdPrint2 As ToolStripDropDownItem = Nothing)
        Try
            For Each cmd As ToolStripDropDownItem In {cmdPrint, cmdPrint2}
                If cmd Is Nothing OrElse cmd.Owner Is Nothing Then Continue For
                Dim frm As Form = cmd.Owner.FindForm()
                Dim Form_name As String = If(frm Is Nothing, cmd.Owner.Name, frm.Name)
                Dim objBLL As New ReportView_BLL
                Dim items As List(Of ToolStripMenuItem) = cmd.DropDownItems.OfType(Of ToolStripMenuItem)().ToList()
                For Each item As ToolStripMenuItem In items
                    objBLL.Insert_ThietLapHienThiBaoCao(Form_name, item.Name, If(item.Text = "", item.Name, item.Text))
                Next
                For Each dr As DataRow In objBLL.Load_ThietLapHienThiBaoCao_List(Form_name).Rows
                    Dim item As ToolStripMenuItem = items.Find(Function(i) i.Name = dr("Item_name").ToString())
                    If item IsNot Nothing AndAlso Not CBool(dr("Hien_thi")) Then item.Available = False
                Next
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Module
