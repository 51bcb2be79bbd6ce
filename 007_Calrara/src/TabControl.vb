''' <summary>
''' The main window's tab control: each page holds a form (shown inside the page, without its
''' border) or a panel. The tabs are the pages' menu items on a strip; clicking one selects its
''' page, and a page's close button closes its form (or removes its panel).
''' </summary>
Public Class TabControl
    Inherits Panel

    Public Enum TabAlignment
        Top
        Bottom
    End Enum

    Public Enum Weight
        Soft
        Medium
        Strong
    End Enum

    Public Enum FlowDirection
        LeftToRight
        RightToLeft
    End Enum

    Friend ReadOnly Strip As New MenuStrip With {.Dock = DockStyle.Top, .Stretch = True}
    Friend ReadOnly Contenitore As New Panel With {.Dock = DockStyle.Fill}
    Private ReadOnly pagine As New TabPageCollection(Me)
    Private mAlignment As TabAlignment = TabAlignment.Top
    Private mTabsDirection As FlowDirection = FlowDirection.LeftToRight
    Private mMenuRenderer As ToolStripRenderer

    Public Property SmoothingMode As Drawing2D.SmoothingMode
    Public Property TabBorderEnhanceWeight As Weight
    Public Property TabCloseButtonImage As Image
    Public Property TabCloseButtonImageDisabled As Image
    Public Property TabCloseButtonImageHot As Image

    Public Sub New()
        Controls.Add(Contenitore)
        Controls.Add(Strip)
    End Sub

    Public ReadOnly Property TabPages As TabPageCollection
        Get
            Return pagine
        End Get
    End Property

    Public Property Alignment As TabAlignment
        Get
            Return mAlignment
        End Get
        Set(ByVal value As TabAlignment)
            mAlignment = value
            Strip.Dock = If(value = TabAlignment.Bottom, DockStyle.Bottom, DockStyle.Top)
        End Set
    End Property

    Public Property TabsDirection As FlowDirection
        Get
            Return mTabsDirection
        End Get
        Set(ByVal value As FlowDirection)
            mTabsDirection = value
            Strip.RightToLeft = If(value = FlowDirection.RightToLeft, RightToLeft.Yes, RightToLeft.No)
        End Set
    End Property

    ''' <summary>The renderer of the tab strip; Nothing keeps the strip's own.</summary>
    Public Property MenuRenderer As ToolStripRenderer
        Get
            Return mMenuRenderer
        End Get
        Set(ByVal value As ToolStripRenderer)
            mMenuRenderer = value
            If value IsNot Nothing Then Strip.Renderer = value
        End Set
    End Property

    ''' <summary>The page shown; Nothing when there is none.</summary>
    Friend Property PaginaSelezionata As TabPage

    Public Class TabPageCollection
        Implements IEnumerable

        Private ReadOnly owner As TabControl
        Private ReadOnly lista As New List(Of TabPage)

        Friend Sub New(ByVal owner As TabControl)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return lista.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TabPage
            Get
                Return lista(index)
            End Get
        End Property

        ''' <summary>The page that holds the form; Nothing when none does.</summary>
        Default Public ReadOnly Property Item(ByVal frm As Form) As TabPage
            Get
                Return lista.Find(Function(p) p.Form Is frm)
            End Get
        End Property

        ''' <summary>Shows the form inside a new page and selects it.</summary>
        Public Function Add(ByVal frm As Form) As TabPage
            Dim pagina As New TabPage(owner, frm.Text)
            pagina.Form = frm
            AddHandler frm.TextChanged, Sub() pagina.MenuItem.Text = frm.Text
            AddHandler frm.FormClosed, Sub() Remove(pagina)
            AddHandler frm.Disposed, Sub() Remove(pagina)
            frm.TopLevel = False
            frm.FormBorderStyle = FormBorderStyle.None
            frm.Dock = DockStyle.Fill
            pagina.Controls.Add(frm)
            Aggiungi(pagina)
            frm.Show()
            Return pagina
        End Function

        ''' <summary>Puts the panel in a new page titled titolo and selects it.</summary>
        Public Function Add(ByVal pan As Panel, ByVal titolo As String) As TabPage
            Dim pagina As New TabPage(owner, titolo)
            pan.Dock = DockStyle.Fill
            pagina.Controls.Add(pan)
            Aggiungi(pagina)
            Return pagina
        End Function

        Private Sub Aggiungi(ByVal pagina As TabPage)
            lista.Add(pagina)
            owner.Contenitore.Controls.Add(pagina)
            owner.Strip.Items.Add(pagina.MenuItem)
            owner.Strip.Items.Add(pagina.CloseButton)
            pagina.Select()
        End Sub

        ''' <summary>Takes the page away; the page before it (or the first) is then shown.</summary>
        Friend Sub Remove(ByVal pagina As TabPage)
            Dim i As Integer = lista.IndexOf(pagina)
            If i < 0 Then Exit Sub
            lista.RemoveAt(i)
            owner.Strip.Items.Remove(pagina.MenuItem)
            owner.Strip.Items.Remove(pagina.CloseButton)
            owner.Contenitore.Controls.Remove(pagina)
            If owner.PaginaSelezionata Is pagina Then
                owner.PaginaSelezionata = Nothing
                If lista.Count > 0 Then lista(Math.Max(i - 1, 0)).Select()
            End If
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lista.ToList.GetEnumerator
        End Function
    End Class

End Class

''' <summary>A page of Calrara.TabControl: its tab is MenuItem, followed by its close button.</summary>
Public Class TabPage
    Inherits Panel

    Private ReadOnly owner As TabControl
    Public ReadOnly MenuItem As New ToolStripMenuItem
    Friend ReadOnly CloseButton As New ToolStripButton With {.AutoToolTip = False, .ToolTipText = "Chiudi"}
    ''' <summary>The form shown in the page; Nothing for a panel page.</summary>
    Public Property Form As Form

    Friend Sub New(ByVal owner As TabControl, ByVal titolo As String)
        Me.owner = owner
        Dock = DockStyle.Fill
        Visible = False
        MenuItem.Text = titolo
        If owner.TabCloseButtonImage Is Nothing Then CloseButton.Text = "x" Else CloseButton.Image = owner.TabCloseButtonImage
        AddHandler MenuItem.Click, Sub() [Select]()
        AddHandler CloseButton.Click, Sub() Chiudi()
    End Sub

    Public Property CloseButtonVisible As Boolean
        Get
            Return CloseButton.Available
        End Get
        Set(ByVal value As Boolean)
            CloseButton.Available = value
        End Set
    End Property

    ''' <summary>Shows this page and marks its tab; the page shown before is hidden.</summary>
    Public Shadows Sub [Select]()
        Dim precedente As TabPage = owner.PaginaSelezionata
        If precedente IsNot Nothing AndAlso precedente IsNot Me Then
            precedente.Visible = False
            precedente.MenuItem.Checked = False
            precedente.MenuItem.BackColor = Color.Empty
        End If
        owner.PaginaSelezionata = Me
        MenuItem.Checked = True
        MenuItem.BackColor = SystemColors.Window
        Visible = True
        BringToFront()
    End Sub

    ''' <summary>A form page closes its form (which may refuse); a panel page is removed.</summary>
    Private Sub Chiudi()
        If Form IsNot Nothing Then Form.Close() Else owner.TabPages.Remove(Me)
    End Sub
End Class
