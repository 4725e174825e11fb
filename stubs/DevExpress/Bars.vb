' Stand-in for DevExpress XtraBars (not served by any registry): bar manager, bars, bar items and popup
' menus become WinForms ToolStrips / ContextMenuStrips whose buttons raise the items' ItemClick; the
' ribbon becomes tabs of ToolStrip buttons; DocumentManager/TabbedView show MDI children as tabs.

Namespace DevExpress.XtraBars

    ''' <summary>
    ''' Each BarItem turns every place it is linked into new ToolStripItems through MakeLinks, which
    ''' BarBuild.MakeItems calls for bars, sub menus and popups and the ribbon calls directly. The
    ''' item keeps all of them in LinkItems, so setting Caption, Enabled, Visibility, Checked or
    ''' EditValue rewrites every one. BarManager and RibbonControl build their strips once, in
    ''' EndInit, and PopupMenu builds its menu on its first ShowPopup; links added after that are
    ''' not shown, whereas DevExpress follows later link changes. TabbedView keeps one tab button
    ''' and one close button per MDI child and drops them when the form closes or is disposed.
    ''' </summary>
    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        PaintStyle = 2
        Width = 4
    End Enum

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
        CheckDropDown
    End Enum

    ''' <summary>Base of the bar items. Each place the item is linked (bar, sub menu, popup, ribbon) gets
    ''' its own ToolStripItem; Caption/Enabled/Visibility changes are copied onto all of them.</summary>
    Public Class BarItem
        Inherits Component

        Friend ReadOnly LinkItems As New List(Of ToolStripItem)
        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always

        Public Event ItemClick As ItemClickEventHandler

        Public Property Name As String = ""
        Public Property Id As Integer
        ''' <summary>
        ''' Glyph, LargeGlyph and PaintStyle are stored but never put on a ToolStripItem, so every
        ''' link shows text only, unlike DevExpress, which draws the glyphs.
        ''' </summary>
        Public Property Glyph As Image
        Public Property LargeGlyph As Image
        Public Property PaintStyle As BarItemPaintStyle
        Public Property RibbonStyle As DevExpress.XtraBars.Ribbon.RibbonItemStyles
        Public Property CategoryGuid As Guid
        Public Property LargeWidth As Integer

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                UpdateLinks()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                UpdateLinks()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                UpdateLinks()
            End Set
        End Property

        ''' <summary>What a user's click on the item's button does: nothing when the item is disabled
        ''' or hidden, else ItemClick.</summary>
        Public Sub PerformClick()
            If Enabled AndAlso Visibility <> BarItemVisibility.Never Then OnLinkClick()
        End Sub

        Friend Overridable Sub OnLinkClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>Creates the ToolStripItem(s) for one more link of this item.</summary>
        Friend Function MakeLinks(inMenu As Boolean) As ToolStripItem()
            Dim items = CreateLinkItems(inMenu)
            For Each t In items
                LinkItems.Add(t)
                UpdateLink(t)
            Next
            Return items
        End Function

        Protected Friend Overridable Function CreateLinkItems(inMenu As Boolean) As ToolStripItem()
            Dim t As ToolStripItem
            If inMenu Then t = New ToolStripMenuItem Else t = New ToolStripButton
            AddHandler t.Click, Sub() PerformClick()
            Return {t}
        End Function

        Friend Overridable Sub UpdateLink(t As ToolStripItem)
            If Not TypeOf t Is ToolStripControlHost Then t.Text = Caption
            t.Enabled = Enabled
            ' OnlyInCustomizing and OnlyInRuntime both leave the link shown here; in DevExpress an
            ' OnlyInCustomizing item is hidden outside customization.
            t.Available = Visibility <> BarItemVisibility.Never
        End Sub

        Protected Sub UpdateLinks()
            For Each t In LinkItems
                UpdateLink(t)
            Next
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Public Property ButtonStyle As BarButtonStyle
        Public Property ActAsDropDown As Boolean
    End Class

    Public Class BarListItem
        Inherits BarItem
    End Class

    Public Class BarCheckItem
        Inherits BarItem

        Private _checked As Boolean

        ''' <summary>Raised when Checked changes (by a click or by code).</summary>
        Public Event CheckedChanged As ItemClickEventHandler

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If value = _checked Then Return
                _checked = value
                UpdateLinks()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me))
            End Set
        End Property

        Friend Overrides Sub OnLinkClick()
            Checked = Not Checked
            MyBase.OnLinkClick()
        End Sub

        Friend Overrides Sub UpdateLink(t As ToolStripItem)
            MyBase.UpdateLink(t)
            If TypeOf t Is ToolStripButton Then DirectCast(t, ToolStripButton).Checked = _checked
            If TypeOf t Is ToolStripMenuItem Then DirectCast(t, ToolStripMenuItem).Checked = _checked
        End Sub
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Public Property TextAlignment As StringAlignment

        Protected Friend Overrides Function CreateLinkItems(inMenu As Boolean) As ToolStripItem()
            Return {New ToolStripLabel}
        End Function
    End Class

    ''' <summary>A drop-down of its own links.</summary>
    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New LinksInfo

        Protected Friend Overrides Function CreateLinkItems(inMenu As Boolean) As ToolStripItem()
            Dim t As ToolStripDropDownItem
            If inMenu Then t = New ToolStripMenuItem Else t = New ToolStripDropDownButton
            t.DropDownItems.AddRange(BarBuild.MakeItems(LinksPersistInfo, True))
            Return {t}
        End Function
    End Class

    ''' <summary>An editor in a bar: a combo box over the Items of a RepositoryItemComboBox, else a
    ''' text box. The chosen value is EditValue.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private _value As Object
        Private _syncing As Boolean

        Public Event EditValueChanged As EventHandler

        Public Property Edit As DevExpress.XtraEditors.Repository.RepositoryItem
        Public Property Width As Integer = 100

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                If Object.Equals(_value, value) Then Return
                _value = value
                ShowValue()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Friend Overrides Function CreateLinkItems(inMenu As Boolean) As ToolStripItem()
            Dim editor As ToolStripControlHost
            Dim items As IEnumerable = Nothing
            If Edit IsNot Nothing AndAlso Edit.GetType.GetProperty("Items") IsNot Nothing Then items = CObj(Edit).Items
            If items IsNot Nothing Then
                ' A DropDownList accepts only the listed values, while a DevExpress combo box
                ' editor by default also lets text be typed.
                Dim c As New ToolStripComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = Width}
                For Each o In items
                    c.Items.Add(o)
                Next
                AddHandler c.SelectedIndexChanged, Sub() If Not _syncing AndAlso c.SelectedIndex >= 0 Then EditValue = c.SelectedItem
                editor = c
            Else
                Dim tb As New ToolStripTextBox With {.Width = Width}
                AddHandler tb.TextChanged, Sub() If Not _syncing Then EditValue = tb.Text
                editor = tb
            End If
            Return {New ToolStripLabel, editor}
        End Function

        Friend Overrides Sub UpdateLink(t As ToolStripItem)
            MyBase.UpdateLink(t)
            If TypeOf t Is ToolStripControlHost Then ShowValue()
        End Sub

        Private Sub ShowValue()
            _syncing = True
            Dim s = Convert.ToString(_value)
            For Each t In LinkItems
                If TypeOf t Is ToolStripComboBox Then
                    Dim c = DirectCast(t, ToolStripComboBox)
                    Dim idx = -1
                    For i = 0 To c.Items.Count - 1
                        If Convert.ToString(c.Items(i)) = s Then idx = i : Exit For
                    Next
                    c.SelectedIndex = idx
                ElseIf TypeOf t Is ToolStripTextBox Then
                    t.Text = s
                End If
            Next
            _syncing = False
        End Sub
    End Class

    Public Class LinkPersistInfo
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.UserDefines = userDefines
            Me.PaintStyle = paintStyle
        End Sub
        ''' <summary>
        ''' The visible, mostRecentlyUsed and keyTip arguments are dropped. Caption, Width and
        ''' PaintStyle are stored, but MakeItems never applies them, so a link always shows its
        ''' item's own caption whatever UserDefines says, unlike DevExpress.
        ''' </summary>
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean,
                       visible As Boolean, mostRecentlyUsed As Boolean, width As Integer, keyTip As Object,
                       paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.UserDefines = userDefines
            Me.Caption = caption
            Me.BeginGroup = beginGroup
            Me.Width = width
            Me.PaintStyle = paintStyle
        End Sub
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public ReadOnly Property UserDefines As BarLinkUserDefines
        Public ReadOnly Property PaintStyle As BarItemPaintStyle
        Public ReadOnly Property Caption As String = ""
        Public ReadOnly Property Width As Integer
    End Class

    Public Class LinksInfo
        Inherits List(Of LinkPersistInfo)
    End Class

    Public Class Bars
        Inherits List(Of Bar)
    End Class

    Public Class BarItems
        Inherits List(Of BarItem)
    End Class

    Public Class BarDockControls
        Inherits List(Of BarDockControl)
    End Class

    Friend Module BarBuild
        ''' <summary>The ToolStripItems for a list of links, a separator before each group.</summary>
        Function MakeItems(links As LinksInfo, inMenu As Boolean) As ToolStripItem()
            Dim r As New List(Of ToolStripItem)
            For Each l In links
                If l.Item Is Nothing Then Continue For
                If l.BeginGroup AndAlso r.Count > 0 Then r.Add(New ToolStripSeparator)
                r.AddRange(l.Item.MakeLinks(inMenu))
            Next
            Return r.ToArray
        End Function
    End Module

    Public Class BarOptions
        Public Property AllowCollapse As Boolean
        Public Property AllowDelete As Boolean
        Public Property AllowRename As Boolean
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property FloatLocation As Point
        Public Property Offset As Integer
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        ''' <summary>The ToolStrip showing this bar, once the manager has built it.</summary>
        Friend Strip As ToolStrip
    End Class

    ''' <summary>One of the four edges of the form where bars dock; a bar's ToolStrip is placed inside.</summary>
    Public Class BarDockControl
        Inherits Control
        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
    End Class

    ''' <summary>Builds a ToolStrip per bar on its form when the designer code ends (EndInit).</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Form As Control
        Public ReadOnly Property Items As New BarItems
        Public ReadOnly Property Bars As New Bars
        Public ReadOnly Property DockControls As New BarDockControls
        Public ReadOnly Property RepositoryItems As New DevExpress.XtraEditors.Repository.RepositoryItemCollection
        Public Property MaxItemId As Integer
        Public Property AllowCustomization As Boolean = True
        Public Property AllowMoveBarOnToolbar As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Form Is Nothing Then Return
            For Each b In Bars
                If b.Strip IsNot Nothing Then Continue For
                ' BarDockStyle.None and Standalone fall through to Top here, and DockRow, DockCol,
                ' Offset and FloatLocation are ignored; in DevExpress None makes the bar float and
                ' Standalone puts it in a standalone dock control.
                Dim dock = DockStyle.Top
                Select Case b.DockStyle
                    Case BarDockStyle.Bottom : dock = DockStyle.Bottom
                    Case BarDockStyle.Left : dock = DockStyle.Left
                    Case BarDockStyle.Right : dock = DockStyle.Right
                End Select
                Dim host As Control = DockControls.FirstOrDefault(Function(d) d.Dock = dock)
                If host Is Nothing Then
                    host = New BarDockControl With {.Dock = dock}
                    Form.Controls.Add(host)
                End If
                b.Strip = New ToolStrip With {.Dock = dock, .GripStyle = ToolStripGripStyle.Hidden, .Text = b.Text}
                b.Strip.Items.AddRange(BarBuild.MakeItems(b.LinksPersistInfo, False))
                host.Controls.Add(b.Strip)
                If dock = DockStyle.Top OrElse dock = DockStyle.Bottom Then
                    host.Height = Math.Max(host.Height, host.Controls.OfType(Of ToolStrip).Sum(Function(s) s.Height))
                Else
                    host.Width = Math.Max(host.Width, host.Controls.OfType(Of ToolStrip).Sum(Function(s) s.Width))
                End If
            Next
        End Sub
    End Class

    ''' <summary>A context menu of its links, shown at a screen point.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private _menu As ContextMenuStrip

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Manager As BarManager
        Public ReadOnly Property LinksPersistInfo As New LinksInfo

        Public Sub ShowPopup(screenPoint As Point)
            If _menu Is Nothing Then
                _menu = New ContextMenuStrip
                _menu.Items.AddRange(BarBuild.MakeItems(LinksPersistInfo, True))
            End If
            _menu.Show(screenPoint)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _menu IsNot Nothing Then _menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Alerter
    ''' <summary>Placeholder: the namespace is imported, nothing in it is used.</summary>
    Public Class AlertControl
        Inherits Component
    End Class
End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Enum RibbonItemStyles
        [Default]
        Large
        SmallWithText
        SmallWithoutText
        All
    End Enum

    Public Class RibbonForm
        Inherits DevExpress.XtraEditors.XtraForm
        Public Property Ribbon As RibbonControl

        ' Mono's Application.Exit also disposes a main window whose ShowDialog loop is still running,
        ' and that loop then never returns: such a window is hidden here (ShowDialog returns) and its
        ' caller disposes it afterwards.
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Modal AndAlso IsHandleCreated Then
                Hide()
                Return
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class RibbonPage
        Inherits Component
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public ReadOnly Property Groups As New RibbonPageGroupCollection
        Friend Tab As TabPage
    End Class

    Public Class RibbonPageGroup
        Inherits Component
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Glyph As Image
        Public Property AllowTextClipping As Boolean = True
        Public Property ShowCaptionButton As Boolean = True
        Public ReadOnly Property ItemLinks As New RibbonPageGroupItemLinkCollection
    End Class

    Public Class RibbonPageCollection
        Inherits List(Of RibbonPage)
    End Class

    Public Class RibbonPageGroupCollection
        Inherits List(Of RibbonPageGroup)
    End Class

    Public Class RibbonPageGroupItemLinkCollection
        Inherits List(Of DevExpress.XtraBars.BarItem)
    End Class

    Public Class RibbonBarItems
        Inherits List(Of DevExpress.XtraBars.BarItem)
    End Class

    Public Class RibbonQuickAccessToolbar
        Public Property ShowCustomizeItem As Boolean = True
    End Class

    ''' <summary>Docked at the top of its form: one tab per page, each a ToolStrip of its groups' buttons.</summary>
    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _tabs As New TabControl With {.Dock = DockStyle.Fill}
        Private _selected As RibbonPage

        Public Sub New()
            Dock = DockStyle.Top
            Controls.Add(_tabs)
        End Sub

        Public ReadOnly Property Pages As New RibbonPageCollection
        Public ReadOnly Property Items As New RibbonBarItems
        Public ReadOnly Property ExpandCollapseItem As New DevExpress.XtraBars.BarButtonItem
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public Property ApplicationIcon As Bitmap
        Public Property MaxItemId As Integer
        Public Property ShowToolbarCustomizeItem As Boolean = True

        Public Property SelectedPage As RibbonPage
            Get
                Dim p = Pages.FirstOrDefault(Function(x) x.Tab IsNot Nothing AndAlso x.Tab Is _tabs.SelectedTab)
                Return If(p, _selected)
            End Get
            Set(value As RibbonPage)
                _selected = value
                If value IsNot Nothing AndAlso value.Tab IsNot Nothing Then _tabs.SelectedTab = value.Tab
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each p In Pages
                If p.Tab IsNot Nothing Then Continue For
                ' the buttons wrap onto more rows (Flow) instead of going into an overflow menu
                Dim ts As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .LayoutStyle = ToolStripLayoutStyle.Flow}
                For Each g In p.Groups
                    If ts.Items.Count > 0 Then ts.Items.Add(New ToolStripSeparator)
                    ' A group shows only its Text, as a grey label. Its Glyph, its caption button
                    ' and the quick access toolbar are not drawn, unlike a DevExpress ribbon.
                    ts.Items.Add(New ToolStripLabel(g.Text) With {.ForeColor = SystemColors.GrayText})
                    For Each it In g.ItemLinks
                        ts.Items.AddRange(it.MakeLinks(False))
                    Next
                Next
                p.Tab = New TabPage(p.Text)
                p.Tab.Controls.Add(ts)
                _tabs.TabPages.Add(p.Tab)
            Next
            FitHeight()
            If _selected IsNot Nothing Then SelectedPage = _selected
        End Sub

        ' the tabs laid out at this width, the height fitted to their rows, the tabs laid out again to it
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim h = Height
            FitHeight()
            If Height <> h Then MyBase.OnLayout(e)
        End Sub

        ''' <summary>Tall enough for the rows of buttons of the page that has most at this width.</summary>
        Private Sub FitHeight()
            Dim stripHeight = 0
            For Each p In Pages
                If p.Tab IsNot Nothing Then stripHeight = Math.Max(stripHeight, p.Tab.Controls(0).GetPreferredSize(New Size(_tabs.DisplayRectangle.Width, 0)).Height)
            Next
            If stripHeight > 0 Then Height = Font.Height + stripHeight + 24
        End Sub
    End Class

    ''' <summary>Designer only, never shown.</summary>
    Public Class RadialMenu
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property Name As String = ""
        Public Property Manager As DevExpress.XtraBars.BarManager
        Public ReadOnly Property LinksPersistInfo As New DevExpress.XtraBars.LinksInfo
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RibbonMiniToolbar
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking

    Public Class StringCollection
        Inherits List(Of String)
    End Class

    ''' <summary>No dock panels are used: stores what the designer sets.</summary>
    Public Class DockManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property Form As Control
        Public ReadOnly Property TopZIndexControls As New StringCollection
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010

    ''' <summary>Shows the MDI children of MdiParent through its View (a TabbedView).</summary>
    Public Class DocumentManager
        Inherits Component
        Implements ISupportInitialize

        Private _view As Views.BaseView

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property MdiParent As Form
        Public ReadOnly Property ViewCollection As New Views.BaseViewCollection

        Public Property View As Views.BaseView
            Get
                Return _view
            End Get
            Set(value As Views.BaseView)
                _view = value
                If value IsNot Nothing Then value.Manager = Me
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dim tv = TryCast(_view, Views.Tabbed.TabbedView)
            If tv IsNot Nothing Then tv.EnsureStrip()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views

    Public Class BaseView
        Inherits Component
        Friend Manager As DocumentManager
    End Class

    Public Class BaseViewCollection
        Inherits List(Of BaseView)
    End Class

    ''' <summary>One open tab: the form it shows.</summary>
    Public Class BaseDocument
        Friend Sub New(form As Form)
            Me.Form = form
        End Sub
        Public ReadOnly Property Form As Form
        Friend TabButton As ToolStripButton
        Friend CloseButton As ToolStripButton
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views.Tabbed

    Public Interface ITabbedViewController
        Function AddDocument(form As Form) As BaseDocument
        Sub Activate(document As BaseDocument)
    End Interface

    Public Class DocumentCollection
        Inherits List(Of BaseDocument)
    End Class

    Friend Class TabbedViewController
        Implements ITabbedViewController
        Private ReadOnly _view As TabbedView
        Public Sub New(view As TabbedView)
            _view = view
        End Sub
        Public Function AddDocument(form As Form) As BaseDocument Implements ITabbedViewController.AddDocument
            Return _view.AddDocumentCore(form)
        End Function
        Public Sub Activate(document As BaseDocument) Implements ITabbedViewController.Activate
            _view.ActivateCore(document)
        End Sub
    End Class

    ''' <summary>A strip of tabs (a button and a close button per document) under the parent's other
    ''' top controls; each document's form is a maximized MDI child of the manager's MdiParent.</summary>
    Public Class TabbedView
        Inherits BaseView
        Implements ISupportInitialize

        Private _strip As ToolStrip
        Private _updating As Integer

        Public Sub New()
            Controller = New TabbedViewController(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property Controller As ITabbedViewController
        Public ReadOnly Property Documents As New DocumentCollection

        ''' <summary>
        ''' Nothing in this stub reads the counter, so no work is deferred between BeginUpdate and
        ''' EndUpdate, unlike DevExpress, which holds back view updates until the last EndUpdate.
        ''' </summary>
        Public Sub BeginUpdate()
            _updating += 1
        End Sub
        Public Sub EndUpdate()
            If _updating > 0 Then _updating -= 1
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private ReadOnly Property Parent As Form
            Get
                If Manager Is Nothing Then Return Nothing
                Return Manager.MdiParent
            End Get
        End Property

        ''' <summary>Adds the tab strip to the MDI parent: docked below the controls already at its top,
        ''' above the MDI client area.</summary>
        Friend Sub EnsureStrip()
            Dim p = Parent
            If _strip IsNot Nothing OrElse p Is Nothing Then Return
            _strip = New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
            p.Controls.Add(_strip)
            p.Controls.SetChildIndex(_strip, 0)
            Dim client = p.Controls.OfType(Of MdiClient).FirstOrDefault
            If client IsNot Nothing Then p.Controls.SetChildIndex(client, 0)
            AddHandler p.MdiChildActivate, Sub() MarkActive(p.ActiveMdiChild)
        End Sub

        Friend Function AddDocumentCore(form As Form) As BaseDocument
            Dim doc = Documents.FirstOrDefault(Function(d) d.Form Is form)
            If doc IsNot Nothing Then Return doc
            doc = New BaseDocument(form)
            Documents.Add(doc)
            EnsureStrip()
            If _strip IsNot Nothing Then
                doc.TabButton = New ToolStripButton(form.Text)
                doc.CloseButton = New ToolStripButton("×") With {.ToolTipText = "Chiudi"}
                AddHandler doc.TabButton.Click, Sub() ActivateCore(doc)
                AddHandler doc.CloseButton.Click, Sub() doc.Form.Close()
                _strip.Items.AddRange({doc.TabButton, doc.CloseButton})
            End If
            AddHandler form.TextChanged, Sub() If doc.TabButton IsNot Nothing Then doc.TabButton.Text = form.Text
            AddHandler form.FormClosed, Sub() RemoveDocument(doc)
            AddHandler form.Disposed, Sub() RemoveDocument(doc)
            If Parent IsNot Nothing Then form.MdiParent = Parent
            form.Show()
            ' Maximized after Show: before it, Mono activates the child ahead of its Load (the
            ' forms that load their record in Activated would then be cleared by Load).
            If Parent IsNot Nothing Then form.WindowState = FormWindowState.Maximized
            MarkActive(form)
            Return doc
        End Function

        Friend Sub ActivateCore(doc As BaseDocument)
            If doc Is Nothing OrElse doc.Form Is Nothing OrElse doc.Form.IsDisposed Then Return
            doc.Form.BringToFront()
            doc.Form.Activate()
            MarkActive(doc.Form)
        End Sub

        Private Sub MarkActive(form As Form)
            For Each d In Documents
                If d.TabButton IsNot Nothing Then d.TabButton.Checked = d.Form Is form
            Next
        End Sub

        Private Sub RemoveDocument(doc As BaseDocument)
            If Not Documents.Remove(doc) Then Return
            If _strip IsNot Nothing AndAlso doc.TabButton IsNot Nothing Then
                _strip.Items.Remove(doc.TabButton)
                _strip.Items.Remove(doc.CloseButton)
                doc.TabButton.Dispose()
                doc.CloseButton.Dispose()
            End If
        End Sub
    End Class

End Namespace
