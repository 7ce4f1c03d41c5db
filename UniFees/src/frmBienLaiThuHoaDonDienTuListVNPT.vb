' Partial form class that declares the form's grid columns, its per-instance string settings and
' how its component container is cleaned up. The constructor builds the controls through
' InitializeComponent. Each form instance keeps its own copies of the string fields, and all but
' one of them start as empty strings. Dispose releases the components container first and then
' hands off to the base Form disposal.
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Catalogue
Imports GarviLin.UniLibrary.WindControl
Imports GarviLin.UniLibrary.Language
Imports GarviLin.Machine
Imports C1.C1Report
Imports GarviLin.UniLibrary.ObjectType
Imports GarviLin.MarkCore
Imports GarviLin.UniLibrary.commondb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBienLaiThuHoaDonDienTuListVNPT
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The columns are declared WithEvents, so handlers elsewhere in the partial class can attach
    ''' to them with Handles clauses.
    ''' </summary>
    Friend WithEvents Nam_hoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Noi_dung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ghi_chu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TenHeThongVNPT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idTransaction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents invoiceNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents invoice_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents invocieStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents signStatus As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Define Members"

    Private Loader As Boolean = False
    Dim clsBL As BienLaiThuHoaDonDienTu_BLL
    Dim UserName As String = ""
    Dim serialCert As String = ""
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
    ''' This field has no initializer, so it is Nothing rather than an empty string until it is
    ''' assigned. A VB string comparison with "" still treats Nothing as equal, but calling a member
    ''' on it would throw.
    ''' </summary>
    Dim HoaDonDienTu_CongTy_TichHop As String
    Dim Don_vi_su_dung As String = ""
    Dim usernameVNPT As String = ""
    Dim passVNPT As String = ""
    Dim AccountVNPT As String = ""
    Dim ACPassVNPT As String = ""
    Dim patternVNPT As String = ""
    Dim serialVNPT As String = ""
    Dim UrlPublishService As String = ""
    Dim UrlPortalService As String = ""
    Dim UrlBusinessService As String = ""
    Dim Dia_chi_truong As String = ""
    Dim TieuDeMailXacNhan As String = ""
    Dim NoiDungMailXacNhan As String = ""

#End Region

    ''' <summary>
    ''' Any construction logic added here belongs after InitializeComponent, because the
    ''' designer-created controls and columns do not exist before it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check lets disposal pass when no container-tracked components were created.
        ' The container is released only when disposing is True, not on a finalizer-driven call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs last and on every path, including when disposing is False or
        ' components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
