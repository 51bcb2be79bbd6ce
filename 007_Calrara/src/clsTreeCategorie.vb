' Owner-drawn TreeView listing article categories as root nodes with their articles as children,
' loaded from the database by CaricaTreeCategorieArticoli. Selection lives in each child's Tag:
' the string "x" marks a selected article, which Me_DrawNode paints with the selected colors and
' NodeBounds widens. Clicking a category toggles its expansion, and clicking an article toggles
' its mark, clearing every other mark first unless multi-select is on. InizializzaTree runs at the
' start of every load, resets colors and appearance, and attaches the MouseDown handler once.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class clsTreeCategorie
    Inherits TreeView

    ''' <summary>
    ''' tagFont becomes the control font and also measures the Tag text in NodeBounds.
    ''' </summary>
    Private tagFont As Font = New Font("Arial", 10, System.Drawing.FontStyle.Bold)
    Private fatFont As Font = New Font("Arial", 12, System.Drawing.FontStyle.Bold)

    ''' <summary>
    ''' When False, a click on an article clears every other mark before toggling.
    ''' </summary>
    Private bMultiselect As Boolean

    Private cForeColorSelected As Color
    Private cBackColorSelected As Color
    Private cForeColorNormal As Color
    Private cBackColorNormal As Color

    Private fForeColorSelected As Color
    Private fBackColorSelected As Color
    Private fForeColorNormal As Color
    Private fBackColorNormal As Color

    ''' <summary>
    ''' Guards AddHandler so that repeated loads do not attach MouseDown again, which would toggle a
    ''' node twice per click and leave it unchanged.
    ''' </summary>
    Private bInizializzata As Boolean = False

    Dim ColoreSfondo As Color = Color.AliceBlue

    ''' <summary>
    ''' Runs on every load and overwrites the color fields, so values set through the color
    ''' properties before CaricaTreeCategorieArticoli are replaced with these defaults.
    ''' </summary>
    Private Sub InizializzaTree()
        cForeColorSelected = Color.White
        cBackColorSelected = Color.LightCoral
        cForeColorNormal = Color.Black
        cBackColorNormal = ColoreSfondo

        ' Me_DrawNode paints every root node with this Selected pair, giving red text on the
        ' background color.
        fForeColorSelected = Color.Red
        fBackColorSelected = ColoreSfondo
        fForeColorNormal = Color.Red
        fBackColorNormal = ColoreSfondo

        'Imposta i valori principali del TreeView
        Me.BackColor = ColoreSfondo
        Me.CheckBoxes = False
        Me.ShowPlusMinus = False
        Me.ShowRootLines = False
        ' OwnerDrawText sends text painting to Me_DrawNode while the control still handles layout
        ' and hit testing.
        Me.DrawMode = TreeViewDrawMode.OwnerDrawText
        'imposta il font di default su quello dei figli
        Me.Font = tagFont

        If Not bInizializzata Then
            AddHandler Me.MouseDown, AddressOf Me_MouseDown
        End If
        bInizializzata = True
    End Sub

    ''' <summary>
    ''' Each call rebuilds the tree from scratch between BeginUpdate and EndUpdate, so the clear and
    ''' refill repaint once.
    ''' </summary>
    Public Sub CaricaTreeCategorieArticoli(Optional bMultiSelezione As Boolean = False,
                                           Optional bSoloNumerati As Boolean = False,
                                           Optional strWhere As String = "")
        Me.bMultiselect = bMultiSelezione
        InizializzaTree()

        Me.Cursor = Cursors.Hand
        Me.BeginUpdate()
        Me.Nodes.Clear()

        Me.FullRowSelect = True
        Me.ItemHeight = 40

        ' The flag passed to bRsEOF matches the recordset read afterwards: False here with rs for
        ' categories, True below with rs2 for articles, and chiudiConnessione gets the same flag
        ' when each loop ends.
        If Not bRsEOF(getQueryCategorie(), False) Then

            Dim strSQL As String = ""

            Do Until rs.EOF
                ' The category id is the node key, used below to find the node again and to add
                ' its children.
                Me.Nodes.Add(rs("id").Value.ToString, rs("descrizione").Value.ToString)
                ' strWhere is appended right after the idcat condition, so it must be a fragment
                ' that continues it, such as one starting with ' and '.
                strSQL = getQueryArticoli(bSoloNumerati, " and idcat=" & rs("id").Value & strWhere, "")
                If Not bRsEOF(strSQL, True) Then
                    Do Until rs2.EOF
                        Me.Nodes(rs("id").Value.ToString).Nodes.Add(CStr(rs2("idaccessorio").Value), CStr(rs2("descrizione").Value))
                        rs2.MoveNext()
                    Loop

                    chiudiConnessione(True)
                End If

                ' Appends the child count to the label: a category with 3 articles becomes 'Name
                ' (3)', and one with none gets '(0)'.
                Me.Nodes(rs("id").Value.ToString).Text += " (" & Me.Nodes(rs("id").Value.ToString).Nodes.Count & ")"

                rs.MoveNext()
            Loop

            chiudiConnessione(False)
        End If

        Me.EndUpdate()
    End Sub

    ''' <summary>
    ''' Removes the selection mark: every Tag below root level is set to Nothing, while root Tags
    ''' are left alone.
    ''' </summary>
    Private Sub ClearBackColor()
        For Each treeNode As TreeNode In Me.Nodes
            ClearRecursive(treeNode)
        Next
    End Sub

    Private Sub ClearRecursive(ByVal treeNode As TreeNode)
        For Each childTreeNode As TreeNode In treeNode.Nodes
            childTreeNode.Tag = Nothing
            ClearRecursive(childTreeNode)
        Next
    End Sub

    ''' <summary>
    ''' Children use the selected pair only when Tag is "x". The background fills NodeBounds, which
    ''' is the full control width, widened for marked nodes; text is drawn 2 px left of the default
    ''' bounds, in the node's own font or else the tree font.
    ''' </summary>
    Private Sub Me_DrawNode(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawTreeNodeEventArgs) Handles Me.DrawNode
        ' if node is selected change color
        Dim bgBrush As SolidBrush, fgBrush As SolidBrush

        If e.Node.Level = 0 Then
            bgBrush = New SolidBrush(fBackColorSelected)
            fgBrush = New SolidBrush(fForeColorSelected)
        Else
            ' VB compares a Nothing Tag as the empty string, so unmarked nodes fall through to the
            ' normal colors.
            If e.Node.Tag = "x" Then
                bgBrush = New SolidBrush(cBackColorSelected)
                fgBrush = New SolidBrush(cForeColorSelected)
            Else
                bgBrush = New SolidBrush(cBackColorNormal)
                fgBrush = New SolidBrush(cForeColorNormal)
            End If
        End If

        e.Graphics.FillRectangle(bgBrush, NodeBounds(e.Node))
        Dim nodeFont As Font = e.Node.NodeFont
        If nodeFont Is Nothing Then nodeFont = DirectCast(sender, TreeView).Font

        e.Graphics.DrawString(e.Node.Text, nodeFont, fgBrush, e.Bounds.Left - 2, e.Bounds.Top)
        bgBrush.Dispose()
        fgBrush.Dispose()

        ' If the node has Focus, draw the focus rectangle large, making
        ' it cover the same area as the text.
        If (e.State And TreeNodeStates.Focused) <> 0 Then
            Using focusPen As Pen = New Pen(Color.Black)
                focusPen.DashStyle = Drawing2D.DashStyle.Dot
                Dim focusBounds As Rectangle = NodeBounds(e.Node)
                ' Shrunk by one pixel so that the right and bottom edges of the dotted rectangle
                ' fall inside the filled area.
                focusBounds.Size = New Size(focusBounds.Width - 1, focusBounds.Height - 1)
                e.Graphics.DrawRectangle(focusPen, focusBounds)
            End Using
        End If

    End Sub

    ''' <summary>
    ''' The hit test uses NodeBounds, so the whole row width counts, not only the text. In
    ''' single-select mode a click on a marked leaf first clears it and then sets it back to "x", so
    ''' it stays selected; in multi-select the same click unmarks it.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim node As TreeNode = GetNodeAt(e.X, e.Y)

        If node Is Nothing Then Return

        If NodeBounds(node).Contains(e.X, e.Y) Then
            If node.GetNodeCount(True) > 0 Then
                If node.IsExpanded Then
                    node.Collapse()
                Else
                    node.Expand()
                End If
            Else
                If Not bMultiselect Then
                    ClearBackColor()
                End If
                If node.Tag Is Nothing Then
                    node.Tag = "x"
                Else
                    node.Tag = Nothing
                End If
                ' Invalidates the whole tree because ClearBackColor may have unmarked nodes
                ' elsewhere.
                Me.SelectedNode = node
                Me.Invalidate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts from the node's X and Y with the tree's full width. For a marked node it takes w as
    ''' the Tag text width in tagFont plus 6 px, shifts right by w\2 and inflates by w\2 on both
    ''' sides, so the left edge stays put and the width grows by about w: with w = 16 it grows by
    ''' 16.
    ''' </summary>
    Private Function NodeBounds(ByVal node As TreeNode) As Rectangle
        Dim bounds As Rectangle = New Rectangle(node.Bounds.X, node.Bounds.Y, node.TreeView.Width, node.Bounds.Height)

        If Not node.Tag Is Nothing Then
            Dim g As Graphics = Me.CreateGraphics()
            Dim width As Integer = CInt(g.MeasureString(node.Tag.ToString(), tagFont).Width) + 6
            bounds.Offset(width \ 2, 0)
            bounds = Rectangle.Inflate(bounds, width \ 2, 0)
            g.Dispose()
        End If

        Return bounds
    End Function

    Public Property MultiSelect() As Boolean
        Get
            Return bMultiselect
        End Get
        Set(ByVal value As Boolean)
            bMultiselect = value
        End Set
    End Property

    ''' <summary>
    ''' Applies to NodeBounds measurement at once, but becomes the tree font only at the next load,
    ''' when InizializzaTree assigns it.
    ''' </summary>
    Public Property ChildFont() As Font
        Get
            Return tagFont
        End Get
        Set(ByVal value As Font)
            tagFont = value
        End Set
    End Property

    Public Property FatherFont() As Font
        Get
            Return fatFont
        End Get
        Set(ByVal value As Font)
            fatFont = value
        End Set
    End Property

    ''' <summary>
    ''' Me_DrawNode reads these color properties, but the next load resets them to the
    ''' InizializzaTree defaults.
    ''' </summary>
    Public Property ChildForeColorNormal() As Color
        Get
            Return cForeColorNormal
        End Get
        Set(ByVal value As Color)
            cForeColorNormal = value
        End Set
    End Property

    Public Property FatherForeColorNormal() As Color
        Get
            Return fForeColorNormal
        End Get
        Set(ByVal value As Color)
            fForeColorNormal = value
        End Set
    End Property

    Public Property ChildForeColorSelected() As Color
        Get
            Return cForeColorSelected
        End Get
        Set(ByVal value As Color)
            cForeColorSelected = value
        End Set
    End Property

    Public Property FatherForeColorSelected() As Color
        Get
            Return fForeColorSelected
        End Get
        Set(ByVal value As Color)
            fForeColorSelected = value
        End Set
    End Property

    Public Property ChildBackColorNormal() As Color
        Get
            Return cBackColorNormal
        End Get
        Set(ByVal value As Color)
            cBackColorNormal = value
        End Set
    End Property

    Public Property FatherBackColorNormal() As Color
        Get
            Return fBackColorNormal
        End Get
        Set(ByVal value As Color)
            fBackColorNormal = value
        End Set
    End Property

    Public Property ChildBackColorSelected() As Color
        Get
            Return cBackColorSelected
        End Get
        Set(ByVal value As Color)
            cBackColorSelected = value
        End Set
    End Property

    Public Property FatherBackColorSelected() As Color
        Get
            Return fBackColorSelected
        End Get
        Set(ByVal value As Color)
            fBackColorSelected = value
        End Set
    End Property


End Class
