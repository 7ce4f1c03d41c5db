' Stand-in for Janus Systems' Janus.Windows.UI.Dock docking panels (a commercial control library that is not
' served). Only the members frmMain's designer calls. A panel group is a plain panel docked on its container's
' side; each of its panels shows a caption button, and the selected panel shows its inner container below it.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Janus.Windows.UI.Dock

    Public Enum PanelVisualStyle
        Standard = 0
        VS2003 = 1
        VS2005 = 2
        Office2003 = 3
        Office2007 = 4
    End Enum

    Public Enum PanelGroupStyle
        [Default] = 0
        Tab = 1
        VerticalTiles = 2
        HorizontalTiles = 3
        OutlookNavigator = 4
    End Enum

    Public Enum PanelDockStyle
        Left = 0
        Right = 1
        Top = 2
        Bottom = 3
        Fill = 4
    End Enum

    Public Class PanelPadding
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Class

    Public Class UIPanelManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mPanels As New List(Of UIPanelGroup)
        Private ReadOnly mDock As New Dictionary(Of Guid, Tuple(Of PanelDockStyle, Size))
        Public Property ContainerControl As Control
        Public ReadOnly Property PanelPadding As New PanelPadding
        Public Property VisualStyle As PanelVisualStyle

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Panels As List(Of UIPanelGroup)
            Get
                Return mPanels
            End Get
        End Property

        Public Sub BeginPanelInfo()
            mDock.Clear()
        End Sub

        Public Sub AddDockPanelInfo(ByVal id As Guid, ByVal groupStyle As PanelGroupStyle, ByVal dockStyle As PanelDockStyle, ByVal staticGroup As Boolean, ByVal size As Size, ByVal visible As Boolean)
            mDock(id) = Tuple.Create(dockStyle, size)
        End Sub

        Public Sub AddDockPanelInfo(ByVal id As Guid, ByVal parentId As Guid, ByVal index As Integer, ByVal visible As Boolean)
        End Sub

        Public Sub AddDockPanelInfo(ByVal id As Guid, ByVal dockStyle As PanelDockStyle, ByVal size As Size, ByVal visible As Boolean)
            mDock(id) = Tuple.Create(dockStyle, size)
        End Sub

        Public Sub AddFloatingPanelInfo(ByVal id As Guid, ByVal groupStyle As PanelGroupStyle, ByVal staticGroup As Boolean, ByVal location As Point, ByVal size As Size, ByVal visible As Boolean)
        End Sub

        Public Sub AddFloatingPanelInfo(ByVal id As Guid, ByVal location As Point, ByVal size As Size, ByVal visible As Boolean)
        End Sub

        ''' <summary>Docks each group as its dock info says; ids with no group are ignored.</summary>
        Public Sub EndPanelInfo()
            For Each g As UIPanelGroup In mPanels
                Dim info As Tuple(Of PanelDockStyle, Size) = Nothing
                If Not mDock.TryGetValue(g.Id, info) Then Continue For
                Select Case info.Item1
                    Case PanelDockStyle.Left : g.Dock = DockStyle.Left : g.Width = info.Item2.Width
                    Case PanelDockStyle.Right : g.Dock = DockStyle.Right : g.Width = info.Item2.Width
                    Case PanelDockStyle.Top : g.Dock = DockStyle.Top : g.Height = info.Item2.Height
                    Case PanelDockStyle.Bottom : g.Dock = DockStyle.Bottom : g.Height = info.Item2.Height
                    Case Else : g.Dock = DockStyle.Fill
                End Select
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIPanelGroup
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mPanels As New List(Of UIPanel)
        Private mSelected As UIPanel
        Public Property Id As Guid
        Public Property StaticGroup As Boolean
        Public Property GroupStyle As PanelGroupStyle

        Public Sub New()
            Dock = DockStyle.Left
            Width = 220
        End Sub

        Public ReadOnly Property Panels As PanelCollection
            Get
                Return New PanelCollection(Me)
            End Get
        End Property

        Public Property SelectedPanel As UIPanel
            Get
                Return mSelected
            End Get
            Set(ByVal value As UIPanel)
                mSelected = value
                ArrangePanels()
            End Set
        End Property

        Friend Sub AddPanel(ByVal p As UIPanel)
            mPanels.Add(p)
            p.Group = Me
            Controls.Add(p)
            If mSelected Is Nothing Then mSelected = p
            ArrangePanels()
        End Sub

        ''' <summary>
        ''' Panels in their order: those before the selected one docked at the top, those after it at the bottom,
        ''' the selected one filling the room left. Docking takes controls from the back of the z-order, so each
        ''' is brought to the front in the order it is to be docked.
        ''' </summary>
        Private Sub ArrangePanels()
            SuspendLayout()
            Dim s As Integer = mPanels.IndexOf(mSelected)
            For i As Integer = 0 To mPanels.Count - 1
                mPanels(i).ShowInner(i = s, If(i < s, DockStyle.Top, DockStyle.Bottom))
            Next
            For i As Integer = 0 To s - 1
                mPanels(i).BringToFront()
            Next
            For i As Integer = mPanels.Count - 1 To s + 1 Step -1
                mPanels(i).BringToFront()
            Next
            If mSelected IsNot Nothing Then mSelected.BringToFront()
            ResumeLayout(True)
        End Sub

        Public Class PanelCollection
            Private ReadOnly mOwner As UIPanelGroup
            Friend Sub New(ByVal owner As UIPanelGroup)
                mOwner = owner
            End Sub
            Public Sub Add(ByVal p As UIPanel)
                mOwner.AddPanel(p)
            End Sub
        End Class

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIPanel
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mCaption As New Button
        Private mInner As UIPanelInnerContainer
        Friend Group As UIPanelGroup
        Public Property Id As Guid

        Public Sub New()
            mCaption.Dock = DockStyle.Top
            mCaption.Height = 28
            mCaption.TextAlign = ContentAlignment.MiddleLeft
            mCaption.FlatStyle = FlatStyle.Flat
            Controls.Add(mCaption)
            AddHandler mCaption.Click, Sub() If Group IsNot Nothing Then Group.SelectedPanel = Me
        End Sub

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                mCaption.Text = value
            End Set
        End Property

        Public Property InnerContainer As UIPanelInnerContainer
            Get
                Return mInner
            End Get
            Set(ByVal value As UIPanelInnerContainer)
                If mInner IsNot Nothing Then Controls.Remove(mInner)
                mInner = value
                If value IsNot Nothing Then
                    value.Dock = DockStyle.Fill
                    Controls.Add(value)
                    value.BringToFront()
                End If
            End Set
        End Property

        Friend Sub ShowInner(ByVal selected As Boolean, ByVal side As DockStyle)
            If mInner IsNot Nothing Then mInner.Visible = selected
            Dock = If(selected, DockStyle.Fill, side)
            If Not selected Then Height = mCaption.Height
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIPanelInnerContainer
        Inherits Panel
    End Class

End Namespace
