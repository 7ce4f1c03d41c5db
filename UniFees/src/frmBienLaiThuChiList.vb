' Holds the designer-side part of a Windows Forms form class: the disposal override, the control
' and grid-column fields the form exposes, a block of private state fields, and the constructor.
' Declaring the controls WithEvents lets methods in the class attach to their events through
' Handles clauses. The constructor must call InitializeComponent before any code reads these
' control fields, since they stay Nothing until it runs.
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.CsDTO
Imports C1.Win.C1FlexGrid
Imports ServiceHoadon
Imports GarviLin.Client
Imports GarviLin.Machine
Imports GarviLin.UniLibrary
Imports GarviLin.Catalogue.Classes
Imports ServiceHoaDonVNPT
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBienLaiThuChiList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call, not from a finalizer. The
        ' null check covers a form whose designer code created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes last, so the components held in the container are released before
        ' the form tears down its own handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field unhooks its Handles-bound methods from the old control and hooks them
    ''' to the new one whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents cmdPrintTongHopKhoanThu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrintTongHopNhapHoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrintChiTietMau2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrintChiTietMau3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrintTongHopThu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdLapPhieuThuLKinhPhi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtKy_hieu As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdPrintTongHopLop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkAllKhoanThu As System.Windows.Forms.CheckBox
    Friend WithEvents cmdLapPhieuThuHocPhanNganh1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdLapPhieuThuHocPhanNganh2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkPhieu_duyet As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDuyetPhieu As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSo_sv As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdPrintTongHopKhoanChDHKDCN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbID_doi_tuong_CS As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNguoi_tao As System.Windows.Forms.TextBox
    Friend WithEvents lblNguoi_tao As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid columns are kept as fields so code can reach each column directly instead of
    ''' looking it up by index or name.
    ''' </summary>
    Friend WithEvents So_phieu_header As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_phieu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_thu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ma_sv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ho_ten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_sinh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gioi_tinh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Noi_dung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nguoi_thu As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This column shows each cell value as a check box rather than as text.
    ''' </summary>
    Friend WithEvents Duyet_phieu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Ghi_chu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateUserName As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Declare"
    ''' <summary>
    ''' These plain fields take part in no event binding. The strings start as empty strings, so
    ''' members such as Length can be called before any assignment.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' It has no New, so it stays Nothing until something assigns it.
    ''' </summary>
    Dim clsBL As BienLaiThu_BLL
    Dim Don_vi_su_dung As String = ""
    Dim UserName As String = ""
    Dim PassWord As String = ""
    Dim Url_address As String = ""
    Dim templateNo As String = ""
    Dim serialNo_Chinhquy As String = ""
    Dim serialNo_Hoclai As String = ""
    Dim serialNo_Saudaihoc As String = ""
    Dim serialNo_Lienthong As String = ""
    Dim base64 As String = ""
    Dim Id_form_release As String = ""
    ''' <summary>
    ''' Unlike its neighbours it has no initializer, so it is Nothing until assigned, and calling an
    ''' instance member on it before then throws NullReferenceException.
    ''' </summary>
    Dim HoaDonDienTu_CongTy_TichHop As String
    Dim mstrFillter As String = ""
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
