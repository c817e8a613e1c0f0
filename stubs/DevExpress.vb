' Stand-in for the DevExpress WinForms suite (XtraEditors, XtraTab, XtraBars, Utils, LookAndFeel,
' Skins), which no package registry serves. Only the members this program's forms use, on plain
' Windows Forms controls. Skins are a renderer and are not rebuilt: a skin name is only recorded.
Imports System.ComponentModel

Namespace Global.DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    ''' <summary>Image streams are not rebuilt: the designers' streams come back as Nothing.</summary>
    Public Class ImageCollectionStreamer
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Public Property ImageStream As ImageCollectionStreamer

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        ''' <summary>
        ''' Only stored: the button's text alignment never follows it, while DevExpress aligns the
        ''' text by it when Options.UseTextOptions is True.
        ''' </summary>
        Public Property HAlignment As HorzAlignment
    End Class

    ''' <summary>Hands the font on to the control it belongs to.</summary>
    Public Class AppearanceObject
        Private ReadOnly m_Owner As ButtonBase
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Sub New(ByVal owner As ButtonBase)
            m_Owner = owner
        End Sub

        ''' <summary>
        ''' Font is read from and written to the owning button whatever Options.UseFont holds,
        ''' whereas DevExpress applies an appearance font to its control only when UseFont is True.
        ''' </summary>
        Public Property Font As Font
            Get
                Return m_Owner.Font
            End Get
            Set(ByVal value As Font)
                m_Owner.Font = value
            End Set
        End Property
    End Class

End Namespace

Namespace Global.DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        WindowsXP
        Skin
    End Enum

    Public Class UserLookAndFeel
        Public Property SkinName As String = "Caramel"
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property UseWindowsXPTheme As Boolean

        Public Sub SetSkinStyle(ByVal skinName As String)
            Me.SkinName = skinName
            Style = LookAndFeelStyle.Skin
        End Sub

        ''' <summary>
        ''' Returns this object's own SkinName even when UseDefaultLookAndFeel is True, whereas
        ''' DevExpress reports the default look and feel's skin in that case.
        ''' </summary>
        Public ReadOnly Property ActiveSkinName As String
            Get
                Return SkinName
            End Get
        End Property
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.Skins
    Public Class SkinManager
        ''' <summary>Skins are not rebuilt; nothing to enable.</summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class
End Namespace

Namespace Global.DevExpress.UserSkins
    Public Class OfficeSkins
        ''' <summary>Skins are not rebuilt; nothing to register.</summary>
        Public Shared Sub Register()
        End Sub
    End Class
End Namespace

Namespace Global.DevExpress.XtraEditors

    Public Class XtraForm
        Inherits Form
    End Class

    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            Appearance = New Utils.AppearanceObject(Me)
        End Sub

        Public Shadows ReadOnly Property Appearance As Utils.AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        ''' <summary>The designers hand an ImageCollection whose images are not rebuilt.</summary>
        Public Shadows Property ImageList As Object
        Public Property ImageAlignment As Utils.HorzAlignment
    End Class

    Public Class RepositoryItemProgressBar
        Implements ISupportInitialize
        Private ReadOnly m_Owner As ProgressBar
        ''' <summary>
        ''' Only stored: the bar draws no title text, while DevExpress shows the position as text on
        ''' the bar when it is True.
        ''' </summary>
        Public Property ShowTitle As Boolean

        Public Sub New(ByVal owner As ProgressBar)
            m_Owner = owner
        End Sub

        Public Property Maximum As Integer
            Get
                Return m_Owner.Maximum
            End Get
            Set(ByVal value As Integer)
                m_Owner.Maximum = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ProgressBarControl
        Inherits ProgressBar

        Public ReadOnly Property Properties As RepositoryItemProgressBar

        Public Sub New()
            Properties = New RepositoryItemProgressBar(Me)
        End Sub

        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(ByVal value As Integer)
                Me.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property
    End Class

End Namespace

Namespace Global.DevExpress.XtraTab

    Public Class XtraTabPage
        Inherits TabPage
    End Class

    ''' <summary>A TabControl; with ShowTabHeader False the headers take no room and pages change only
    ''' through SelectedTabPageIndex.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private m_ShowTabHeader As Utils.DefaultBoolean = Utils.DefaultBoolean.Default

        Public Property ShowTabHeader As Utils.DefaultBoolean
            Get
                Return m_ShowTabHeader
            End Get
            Set(ByVal value As Utils.DefaultBoolean)
                m_ShowTabHeader = value
                If value = Utils.DefaultBoolean.False Then
                    Appearance = TabAppearance.FlatButtons
                    ItemSize = New Size(0, 1)
                    SizeMode = TabSizeMode.Fixed
                End If
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub
    End Class

    Public Class BarItem
        Inherits Component

        Public Property Caption As String = ""
        Public Property Id As Integer
        Public Property ImageIndex As Integer = -1
        Public Property Name As String = ""
        Public Property PaintStyle As BarItemPaintStyle

        Public Event ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub
    End Class

    Public Class BarLargeButtonItem
        Inherits BarItem
    End Class

    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        ''' <summary>
        ''' Recorded only: EndInit adds no separator before the button, unlike DevExpress, which
        ''' draws one ahead of a link that begins a group.
        ''' </summary>
        Public ReadOnly Property BeginGroup As Boolean

        Public Sub New(ByVal item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String = ""
        Public Property Text As String = ""
        ''' <summary>
        ''' Neither is read: EndInit lays out a bar's buttons in the order of Bars and of its links,
        ''' not by row and column as DevExpress does.
        ''' </summary>
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
    End Class

    ''' <summary>A strip along one edge of the form that holds the buttons of the bars docked there.</summary>
    Public Class BarDockControl
        Inherits FlowLayoutPanel

        Public Sub New()
            Size = Size.Empty
            AutoSize = True
            AutoSizeMode = AutoSizeMode.GrowAndShrink
        End Sub
    End Class

    ''' <summary>Docks its controls at Top, Bottom, Left and Right in the order they are added, and at
    ''' EndInit puts one button per linked item into the strip of each bar's edge; a click raises
    ''' that item's ItemClick.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private Shared ReadOnly DockOrder() As BarDockStyle = {BarDockStyle.Top, BarDockStyle.Bottom, BarDockStyle.Left, BarDockStyle.Right}

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public Property Form As Control
        Public Property Images As Object
        Public Property MaxItemId As Integer

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For i As Integer = 0 To Math.Min(DockControls.Count, DockOrder.Length) - 1
                DockControls(i).Dock = CType([Enum].Parse(GetType(DockStyle), DockOrder(i).ToString), DockStyle)
                For Each b As Bar In Bars
                    If b.DockStyle <> DockOrder(i) Then Continue For
                    For Each link As LinkPersistInfo In b.LinksPersistInfo
                        Dim item As BarItem = link.Item
                        Dim btn As New Button With {.Text = item.Caption.Trim, .AutoSize = True, .Name = item.Name}
                        AddHandler btn.Click, Sub() item.PerformClick()
                        DockControls(i).Controls.Add(btn)
                    Next
                Next
            Next
        End Sub
    End Class

    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
