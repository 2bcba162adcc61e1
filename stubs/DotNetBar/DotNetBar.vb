' Stand-in for DevComponents.DotNetBar, a commercial control library that no registry serves:
' only the members that Bzzt!'s window uses, built on Windows Forms.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevComponents.DotNetBar
    Public Enum eCornerType
        Square
    End Enum
    Public Enum eDotNetBarStyle
        StyleManagerControlled
        Windows7
        OfficeXP
    End Enum
    Public Enum eButtonColor
        OrangeWithBackground
    End Enum
    Public Enum eSuperTabLayoutType
        SingleLineFit
    End Enum
    Public Enum eStyle
        Office2007Silver
    End Enum

    Public Class ElementStyle
        Public Property CornerType As eCornerType
    End Class

    ''' <summary>
    ''' ColorTable and Style are only stored here and change nothing drawn, unlike DotNetBar's
    ''' ButtonX, which paints itself by them.
    ''' </summary>
    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property FocusCuesEnabled As Boolean
        Public Property ImageTextSpacing As Integer
    End Class

    Public Class BaseItem
        Public Property Name As String
        Public ReadOnly Property SubItems As New SubItemsCollection
    End Class

    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)
        Friend changed As Action
        Public Sub AddRange(items As BaseItem())
            For Each sub_item In items
                Add(sub_item)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            If changed IsNot Nothing Then changed()
        End Sub
    End Class

    Public Class SuperTabControlBox
        Inherits BaseItem
        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
    End Class

    Public Class SuperTabItem
        Inherits BaseItem
        Friend owner As SuperTabControl
        Private item_text As String
        Private item_visible As Boolean = True
        Public Property AttachedControl As Control
        Public Property GlobalItem As Boolean
        Public Property Text As String
            Get
                Return item_text
            End Get
            Set(value As String)
                item_text = value
                If owner IsNot Nothing Then owner.Invalidate()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return item_visible
            End Get
            Set(value As Boolean)
                item_visible = value
                If owner IsNot Nothing Then owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class SuperTabControlPanel
        Inherits Panel
        Public Property TabItem As SuperTabItem
        Public Property ColorSchemeStyle As eDotNetBarStyle
    End Class

    ' A strip with the Text of each visible tab, in Tabs order; a click on one shows its panel.
    Public Class SuperTabControl
        Inherits Panel
        Implements ISupportInitialize
        Private Const strip_height As Integer = 32
        Private selected_index As Integer
        Public ReadOnly Property Tabs As New SubItemsCollection
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        ''' <summary>
        ''' ReorderTabsEnabled, the spacings and TabLayoutType are stored but ignored: tabs always
        ''' split the width equally and can't be dragged, unlike DotNetBar, where ReorderTabsEnabled
        ''' lets the user drag tabs into a new order.
        ''' </summary>
        Public Property ReorderTabsEnabled As Boolean
        Public Property SelectedTabFont As Font
        Public Property TabFont As Font
        Public Property TabHorizontalSpacing As Integer
        Public Property TabVerticalSpacing As Integer
        Public Property TabLayoutType As eSuperTabLayoutType

        Public Sub New()
            Padding = New Padding(0, strip_height, 0, 0)
            DoubleBuffered = True
            Tabs.changed = Sub()
                               For Each item As SuperTabItem In Tabs
                                   item.owner = Me
                               Next
                               SelectedTabIndex = selected_index
                           End Sub
        End Sub

        Public Property SelectedTabIndex As Integer
            Get
                Return selected_index
            End Get
            Set(value As Integer)
                selected_index = value
                For i = 0 To Tabs.Count - 1
                    Dim item As SuperTabItem = Tabs(i)
                    If item.AttachedControl IsNot Nothing Then item.AttachedControl.Visible = (i = value)
                Next
                Invalidate()
            End Set
        End Property

        Private Function visible_tabs() As List(Of SuperTabItem)
            Return Tabs.Cast(Of SuperTabItem)().Where(Function(item) item.Visible).ToList()
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim shown = visible_tabs()
            For i = 0 To shown.Count - 1
                Dim tab_bounds As New Rectangle(i * Width \ shown.Count, 0, Width \ shown.Count, strip_height)
                Dim selected As Boolean = Tabs.IndexOf(shown(i)) = selected_index
                If selected Then e.Graphics.FillRectangle(SystemBrushes.ControlLight, tab_bounds)
                TextRenderer.DrawText(e.Graphics, shown(i).Text, If(selected, SelectedTabFont, TabFont), tab_bounds, ForeColor)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim shown = visible_tabs()
            If e.Y < strip_height AndAlso shown.Count > 0 Then SelectedTabIndex = Tabs.IndexOf(shown(Math.Min(e.X * shown.Count \ Width, shown.Count - 1)))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Setting ManagerStyle, ManagerColorTint or MetroColorParameters restyles nothing in this
    ''' stub, unlike DotNetBar's StyleManager, which applies them to the application's DotNetBar
    ''' controls.
    ''' </summary>
    Public Class StyleManager
        Inherits Component
        Public Property ManagerColorTint As Color
        Public Property ManagerStyle As eStyle
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Metro.ColorTables
    Public Class MetroColorGeneratorParameters
        Public ReadOnly CanvasColor As Color
        Public ReadOnly BaseColor As Color

        Public Sub New(canvas_color As Color, base_color As Color)
            CanvasColor = canvas_color
            BaseColor = base_color
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Class CheckBoxX
        Inherits CheckBox
        Public Property BackgroundStyle As New ElementStyle
        Public Property CheckValue As Object
        Public Property Style As eDotNetBarStyle
        Public Property FocusCuesEnabled As Boolean
        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle
        Public Property FocusCuesEnabled As Boolean
    End Class

    ' Shows OnText or OffText by Value beside its switch; a click flips Value.
    Public Class SwitchButton
        Inherits Control
        Private switch_value As Boolean
        Public Event ValueChanged As EventHandler
        Public Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
        Public Property OnText As String
        Public Property OffText As String
        Public Property OnTextColor As Color
        Public Property OffTextColor As Color
        Public Property OnBackColor As Color
        Public Property OffBackColor As Color
        Public Property SwitchBackColor As Color
        Public Property SwitchBorderColor As Color
        Public Property SwitchFont As Font
        Public Property SwitchWidth As Integer
        Public Property ValueObject As Object

        Public Property Value As Boolean
            Get
                Return switch_value
            End Get
            Set(value As Boolean)
                If value = switch_value Then Return
                switch_value = value
                Invalidate()
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Value = Not Value
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim switch_bounds As New Rectangle(If(Value, Width - SwitchWidth, 0), 0, SwitchWidth - 1, Height - 1)
            Dim text_bounds As New Rectangle(If(Value, 0, SwitchWidth), 0, Width - SwitchWidth, Height)
            e.Graphics.Clear(If(Value, OnBackColor, OffBackColor))
            Using switch_brush As New SolidBrush(SwitchBackColor), border_pen As New Pen(SwitchBorderColor)
                e.Graphics.FillRectangle(switch_brush, switch_bounds)
                e.Graphics.DrawRectangle(border_pen, switch_bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, If(Value, OnText, OffText), If(SwitchFont, Font), text_bounds, If(Value, OnTextColor, OffTextColor))
        End Sub
    End Class
End Namespace
