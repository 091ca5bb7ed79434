' A zoomable Windows Forms control that draws a list of boxes, each with an optional title row
' above a stack of cells, over an optional background image fitted to the control. The Paint
' handler calls DibujarGrafico, which draws the image, then lays out and draws the items under a
' translate-and-scale transform. Each item keeps the unzoomed rectangle it was last drawn in.
' Mouse, keyboard and focus handlers hit-test those rectangles through the origin and zoom saved
' by the last paint, change per-item MouseInside, MouseDown and Focus flags, repaint only the
' touched areas and raise OnItemClick. BeginUpdate and EndUpdate keep a nesting counter that
' blocks painting, Refresh and Update while it is above zero, so the calls must be paired.
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D


Public Class ScreenViewer

    ''' <summary>
    ''' Raised by the Zoom setter after the new value is stored and while the update counter is
    ''' raised, so a call to this control's Refresh from a handler does nothing.
    ''' </summary>
    Public Event OnZoomChanged(ByVal Value As Single)
    ''' <summary>
    ''' Enter is False when a left-button press is released over the same item, and True when the
    ''' Enter key is pressed while an item has focus.
    ''' </summary>
    Public Event OnItemClick(ByVal Item As ScreenItem, ByVal Enter As Boolean)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

  ''' <summary>
  ''' Font passed to every item for both measuring and drawing; it is read at paint time, so a
  ''' change shows only on the next repaint.
  ''' </summary>
  Private m_ItemFont As Font
  Public Property ItemFont As Font
  Get
    Return m_ItemFont
  End Get
  Set(ByVal Value As Font)
    m_ItemFont = Value
  End Set
  End Property

  ''' <summary>
  ''' Order matters throughout: it sets drawing order, grid order and Tab order, and GetItemAt
  ''' returns the last match, which is the item drawn on top.
  ''' </summary>
  Private m_Items As New ColeccionDeScreenItems
  Public ReadOnly Property Items As ColeccionDeScreenItems
  Get
    Return m_Items
  End Get
  End Property

  ''' <summary>
  ''' When set, items are laid out inside the image's fitted rectangle and clipped to it; when
  ''' Nothing, the whole control is the layout area. Setting it does not repaint.
  ''' </summary>
  Private m_Imagen As Image
  Public Property Imagen As Image
  Get
    Return m_Imagen
  End Get
  Set(ByVal Value As Image)
    m_Imagen = Value
  End Set
  End Property

  ''' <summary>
  ''' Lower bound for each box's width and height, used both for the grid cell size and for each
  ''' box's own size.
  ''' </summary>
  Private m_ItemMinSize As Size
  Public Property ItemMinSize As Size
  Get
    Return m_ItemMinSize
  End Get
  Set(ByVal Value As Size)
    m_ItemMinSize = Value
  End Set
  End Property

  ''' <summary>
  ''' When True, every box is drawn at the largest measured size; when False, each box gets its own
  ''' size.
  ''' </summary>
  Private m_ItemSymSize As Boolean
  Public Property ItemSymSize As Boolean
  Get
    Return m_ItemSymSize
  End Get
  Set(ByVal Value As Boolean)
    m_ItemSymSize = Value
  End Set
  End Property

  ''' <summary>
  ''' When True, grid items are spread with equal gaps across the area; when False, they are packed
  ''' from the top-left with MARGEN gaps.
  ''' </summary>
  Private m_ItemCenter As Boolean
  Public Property ItemCenter As Boolean
  Get
    Return m_ItemCenter
  End Get
  Set(ByVal Value As Boolean)
    m_ItemCenter = Value
  End Set
  End Property

  ''' <summary>
  ''' Starts at 0. Drawing, hit testing and InvalidarRegion all divide or multiply by it, so a
  ''' positive value is needed before anything is drawn or clicked.
  ''' </summary>
  Private m_Zoom As Single
  Public Property Zoom As Single
  Get
    Return m_Zoom
  End Get
  Set(ByVal Value As Single)
    ' An equal value exits here, so no event is raised and there is no repaint.
    If (Value = m_Zoom) Then Exit Property
    ' The counter is raised around the change so that Refresh calls made by OnZoomChanged handlers
    ' are held back and the single Refresh below repaints once.
    BeginUpdate()
    m_Zoom = Value
    RaiseEvent OnZoomChanged(m_Zoom)
    EndUpdate()
    ' This runs after EndUpdate, so it repaints only if no outer BeginUpdate is still open.
    Refresh()
  End Set
  End Property

  Private m_ZoomEnable As Boolean
  Public Property ZoomEnable As Boolean
  Get
    Return m_ZoomEnable
  End Get
  Set(ByVal Value As Boolean)
    m_ZoomEnable = Value
  End Set
  End Property

  ''' <summary>
  ''' Moves one step up the zoom table. At 4.0 or above, GetNextSize returns the same value, and the
  ''' setter then exits without any effect.
  ''' </summary>
  Public Sub ZoomMas()

    If (Not m_ZoomEnable) Then Exit Sub
    Me.Zoom = GetNextSize(m_Zoom)

  End Sub

  ''' <summary>
  ''' Moves one step down the zoom table. At 0.5 or below, the value is unchanged and nothing
  ''' happens.
  ''' </summary>
  Public Sub ZoomMenos()

    If (Not m_ZoomEnable) Then Exit Sub
    Me.Zoom = GetPreviusSize(m_Zoom)

  End Sub

  ''' <summary>
  ''' The thresholds sit between the steps, so a value slightly off a step still moves to the next
  ''' one. For example, 1.0 is below 1.1 and gives 1.2, 1.2 is below 1.35 and gives 1.5, and 0.7
  ''' gives 1.0. A value of 4.0 is below 4.01 and gives 4.0 again, so 4.0 is the top step.
  ''' </summary>
  Private Function GetNextSize(ByVal Value As Single) As Single

    If (Value < 0.65) Then Return 0.8

    If (Value < 0.9) Then Return 1.0
    If (Value < 1.1) Then Return 1.2

    If (Value < 1.35) Then Return 1.5
    If (Value < 1.75) Then Return 2.0
    If (Value < 2.25) Then Return 2.5
    If (Value < 2.75) Then Return 3
    If (Value < 3.25) Then Return 3.5

    If (Value < 4.01) Then Return 4.0

    Return Value
  End Function

  ''' <summary>
  ''' The mirror of GetNextSize. For example, 4.0 gives 3.5, 3.5 gives 3, and 0.8 is above 0.502 and
  ''' gives 0.5. A value of 0.5 falls through and is returned unchanged, so 0.5 is the bottom step.
  ''' </summary>
  Private Function GetPreviusSize(ByVal Value As Single) As Single

    If (Value > 3.75) Then Return 3.5

    If (Value > 3.25) Then Return 3
    If (Value > 2.75) Then Return 2.5

    If (Value > 2.25) Then Return 2
    If (Value > 1.75) Then Return 1.5

    If (Value > 1.35) Then Return 1.2
    If (Value > 1.1) Then Return 1
    If (Value > 0.9) Then Return 0.8

    If (Value > 0.502) Then Return 0.5

    Return Value
  End Function

  ''' <summary>
  ''' Accepts both the keypad and the main-keyboard plus and minus keys. It returns True even when
  ''' zoom is disabled, so those keys are always consumed and never reach the base class.
  ''' </summary>
  Private Function ZoomKey(ByVal Keydata As System.Windows.Forms.Keys) As Boolean

    If (Keydata = Keys.Add) Or (Keydata = Keys.Oemplus) Then
      ZoomMas()
      Return True
    End If

    If (Keydata = Keys.Subtract) Or (Keydata = Keys.OemMinus) Then
      ZoomMenos()
      Return True
    End If

    Return False
  End Function

  ''' <summary>
  ''' Only an unpressed wheel zooms. Each wheel event changes zoom by one table step, whatever the
  ''' size of Delta.
  ''' </summary>
  Private Sub ZoomMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)

    If (e.Button <> MouseButtons.None) Then Exit Sub

    If (e.Delta > 0) Then
      ZoomMas()
    ElseIf (e.Delta < 0) Then
      ZoomMenos()
    End If

  End Sub

  ''' <summary>
  ''' Left edge, in control pixels, of the area used by the last paint. GetPosicionX converts a
  ''' control pixel into unzoomed item coordinates. For example, with m_X0 at 20 and zoom 2, X 120
  ''' maps to 50.
  ''' </summary>
  Private m_X0 As Integer
  Private Function GetPosicionX(ByVal X As Integer) As Integer
    Return CType(((X - m_X0) / m_Zoom), Integer)
  End Function

  ''' <summary>
  ''' Top edge of the same area, used the same way for Y.
  ''' </summary>
  Private m_Y0 As Integer
  Private Function GetPosicionY(ByVal Y As Integer) As Integer
    Return CType(((Y - m_Y0) / m_Zoom), Integer)
  End Function

  ''' <summary>
  ''' True while the control has keyboard focus. It is passed to every item so that the blue focus
  ''' ring is drawn only then.
  ''' </summary>
  Private m_Focus As Boolean

  ''' <summary>
  ''' Margin around the fitted image in control pixels, and the gap between grid cells in unzoomed
  ''' item units.
  ''' </summary>
  Const MARGEN = 10

  ''' <summary>
  ''' The order of steps matters. The image is drawn in plain control pixels, and DibujarImagen
  ''' rewrites R ByRef to the image rectangle and clips to it. The origin is then saved, and R is
  ''' reduced to a zero-origin size divided by zoom, so items lay out in unzoomed units. For
  ''' example, a 400-pixel-wide area at zoom 2 gives a layout width of 200.
  ''' </summary>
  Private Sub DibujarGrafico(ByVal g As System.Drawing.Graphics, ByVal R As Rectangle)

    ' The clip and, further down, the transform are saved so that the caller's Graphics is
    ' returned unchanged after DibujarImagen narrows the clip.
    Dim regionClip As Region = g.Clip
    g.Clear(Me.BackColor)
    DibujarImagen(g, R)

    ' Saved before R is reset to zero, because hit testing and InvalidarRegion rely on it until
    ' the next paint.
    m_X0 = R.X
    m_Y0 = R.Y
    R.X = 0 : R.Y = 0

    R.Width = CType(R.Width / m_Zoom, Integer)
    R.Height = CType(R.Height / m_Zoom, Integer)

    Dim m As Matrix = g.Transform
    g.TranslateTransform(m_X0, m_Y0)
    g.ScaleTransform(m_Zoom, m_Zoom)
    DibujarItems(g, R)

    g.Transform = m
    g.Clip = regionClip
  End Sub

  ''' <summary>
  ''' Fits the image inside the control less MARGEN on each side while keeping its aspect ratio. The
  ''' larger of the two ratios decides which side fills. For example, a 420x320 control leaves
  ''' 400x300; an 800x400 image gives AsepW 2 and AsepH about 1.33, so W is 400 and H is 200, and
  ''' the rectangle lands at X 9, Y 59. With no image, R keeps the full control and the clip is
  ''' untouched.
  ''' </summary>
  Private Sub DibujarImagen(ByVal g As System.Drawing.Graphics, ByRef R As Rectangle)

    If (m_Imagen Is Nothing) Then Exit Sub

    Dim W As Integer
    Dim H As Integer

    Dim AsepW As Single = m_Imagen.Width / (Me.Width - MARGEN * 2)
    Dim AsepH As Single = m_Imagen.Height / (Me.Height - MARGEN * 2)


    If (AsepW > AsepH) Then
      W = (Me.Width - MARGEN * 2)
      H = m_Imagen.Height / AsepW
    Else
      W = m_Imagen.Width / AsepH
      H = (Me.Height - MARGEN * 2)
    End If

    R.X = (Me.Width - W) / 2 - 1
    R.Y = (Me.Height - H) / 2 - 1
    R.Width = W
    R.Height = H

    g.DrawImage(m_Imagen, R)
    g.DrawRectangle(System.Drawing.Pens.Black, R)
    ' Clipping to the image rectangle hides any item that extends past it. DibujarGrafico restores
    ' the earlier clip afterwards.
    g.Clip = New Region(R)
  End Sub

  ''' <summary>
  ''' Width and height are maximised separately, starting from ItemMinSize, so they may come from
  ''' different items. An empty collection returns ItemMinSize. Each GetItemSize call also sets that
  ''' item's m_W1, which DrawItem then uses.
  ''' </summary>
  Private Function GetItemMaxSize(ByVal g As System.Drawing.Graphics, ByVal fnt As Font) As Size
    Dim itemMaxSize As Size
    Dim act As Size

    Dim itemW As Integer = m_ItemMinSize.Width
    Dim itemH As Integer = m_ItemMinSize.Height

    Dim Screen As ScreenItem
    For Each Screen In m_Items
      act = Screen.GetItemSize(g, fnt)
      itemW = Math.Max(act.Width, itemW)
      itemH = Math.Max(act.Height, itemH)
    Next
    itemMaxSize.Width = itemW
    itemMaxSize.Height = itemH
    Return itemMaxSize
  End Function

  ''' <summary>
  ''' Counts only the items whose position falls outside 0 to 1, which are the ones placed on the
  ''' grid. New items start at -1, so they count here.
  ''' </summary>
  Private Function GetItemsCount() As Integer

    Dim n As Integer = 0
    Dim Screen As ScreenItem
    For Each Screen In m_Items
      If (Screen.PosicionX < 0 OrElse Screen.PosicionX > 1 _
          OrElse Screen.PosicionY < 0 OrElse Screen.PosicionY > 1) Then
        n += 1
      End If
    Next
    Return n
  End Function

  ''' <summary>
  ''' R is the zero-origin layout area in unzoomed units. ItemW is the number of grid columns, ItemH
  ''' the number of rows needed, and ItemN the number of rows that fit. For example, with width 500,
  ''' a largest box 110 wide and 10 grid items, (500-10)\120 gives 4 columns and 3 rows; with height
  ''' 300 and box height 60, 290\70 gives 4 rows that fit.
  ''' </summary>
  Private Sub DibujarItems(ByVal g As System.Drawing.Graphics, ByVal R As Rectangle)

    Dim ItemW As Integer
    Dim ItemH As Integer
    Dim ItemN As Integer
    Dim ItemMaxSize As Size = GetItemMaxSize(g, m_ItemFont)


    Dim realItemsN As Integer = GetItemsCount()

    Dim fila As Integer = 0
    Dim columna As Integer = 0
    ItemW = Math.Min((R.Width - MARGEN) \ (ItemMaxSize.Width + MARGEN), realItemsN)
    ' ItemW is 0 when there are no grid items or no room for one column. Forcing it to 1 keeps the
    ' row-count division below from dividing by zero.
    If (ItemW <= 0) Then ItemW = 1
    ItemH = (realItemsN + ItemW - 1) \ ItemW
    ItemN = (R.Height - MARGEN) \ (ItemMaxSize.Height + MARGEN)
    ' This rectangle is reused for every item. With ItemSymSize True, its size stays at the
    ' largest box and only X and Y change.
    Dim rectItem As Rectangle = New Rectangle(0, 0, ItemMaxSize.Width, ItemMaxSize.Height)

    For Each Gi As ScreenItem In m_Items
      ' Without ItemSymSize each box gets its own measured size, but the grid cells (the column
      ' count and the steps) still come from the largest box, so boxes never overlap.
      If (Not m_ItemSymSize) Then
        Dim Propio As Size = Gi.GetItemSize(g, m_ItemFont)
        rectItem.Width = Math.Max(Propio.Width, m_ItemMinSize.Width)
        rectItem.Height = Math.Max(Propio.Height, m_ItemMinSize.Height)
      End If
      ' Both bounds are inclusive. The box centre lands at that fraction of the area. For example,
      ' in a 400x300 area at PosicionX 0.5, a box 100 wide gets X 150.
      If (Gi.PosicionX >= 0 AndAlso Gi.PosicionX <= 1 AndAlso Gi.PosicionY >= 0 AndAlso Gi.PosicionY <= 1) Then
        rectItem.X = R.X + R.Width * Gi.PosicionX - (rectItem.Width / 2)
        rectItem.Y = R.Y + R.Height * Gi.PosicionY - (rectItem.Height / 2)
      Else
        If (m_ItemCenter) Then
          ' xx is an equal horizontal gap, never below 10. For example, width 500 with 4 columns
          ' 110 wide gives (500-440)/5 = 12. If there are more rows than fit, the vertical gap
          ' falls back to MARGEN; otherwise the rows are spread evenly down the area.
          Dim xx As Single = Math.Max((R.Width - ItemW * ItemMaxSize.Width) / (ItemW + 1), 10.0)
          Dim yy As Single
          If (ItemH > ItemN) Then
            yy = MARGEN
          Else
            yy = (R.Height - ItemH * ItemMaxSize.Height) / (ItemH + 1)
          End If
          ' fila counts cells across a row and columna counts rows down, so fila scales X and
          ' columna scales Y.
          rectItem.X = R.X + xx + fila * (ItemMaxSize.Width + xx)
          rectItem.Y = R.Y + yy + columna * (ItemMaxSize.Height + yy)
        Else
          rectItem.X = R.X + MARGEN + fila * (ItemMaxSize.Width + MARGEN)
          rectItem.Y = R.Y + MARGEN + columna * (ItemMaxSize.Height + MARGEN)
        End If

        ' Only grid items advance the counters, so items placed by position leave no gaps in the
        ' grid.
        fila += 1
        If (fila >= ItemW) Then
          fila = 0
          columna += 1
        End If
      End If
      ' DrawItem stores rectItem as the item's Rect, which every hit test and partial repaint
      ' uses. Until the first paint, each item's Rect is empty.
      Gi.DrawItem(g, m_ItemFont, rectItem, m_Focus)

    Next

  End Sub

  ''' <summary>
  ''' When no item has focus yet, the first item gets it, so Enter and the focus ring have a target
  ''' as soon as the control is focused.
  ''' </summary>
  Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
    m_Focus = True
    If (GetItemWithFocus() Is Nothing) AndAlso (Items.Count > 0) Then
      m_Items(0).Focus = True
    End If

    Refresh()
    MyBase.OnGotFocus(e)
  End Sub

  Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
    m_Focus = False
    Refresh()
    MyBase.OnLostFocus(e)
  End Sub

  Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
    MyBase.OnDoubleClick(e)
  End Sub
  Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
    MyBase.OnClick(e)
  End Sub
  Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
    ItemMouseMove(e)
    MyBase.OnMouseMove(e)
  End Sub
  ''' <summary>
  ''' Focus is taken first, so OnGotFocus may put focus on item 0 before SetMouseDown moves it to
  ''' the item under the pointer.
  ''' </summary>
  Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
    Me.Focus()
    ItemMouseDown(e)
    MyBase.OnMouseDown(e)
  End Sub
  Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
    ItemMouseUp(e)
    MyBase.OnMouseUp(e)
  End Sub
  Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
    ItemMouseLeave(e)
    MyBase.OnMouseLeave(e)
  End Sub
  Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
    ZoomMouseWheel(e)
    MyBase.OnMouseWheel(e)

  End Sub

  ''' <summary>
  ''' Item keys are checked before zoom keys, and handled keys never reach the base class. Tab is
  ''' caught here so that it moves between items, and it passes to the base class only when the
  ''' focus wraps at either end.
  ''' </summary>
  Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

    If (ItemKey(keyData)) Then Return True
    If (ZoomKey(keyData)) Then Return True

    Return MyBase.ProcessCmdKey(msg, keyData)
  End Function

#Region "Mouse"
  ''' <summary>
  ''' Both fields are replaced on every mouse move and are Nothing when the pointer is over no item
  ''' or no cell.
  ''' </summary>
  Private m_MouseItem As ScreenItem
  Private m_MouseCelda As ScreenCelda
  Public ReadOnly Property MouseItem As ScreenItem
  Get
    Return m_MouseItem
  End Get
  End Property
  Public ReadOnly Property MouseCelda As ScreenCelda
  Get
    Return m_MouseCelda
  End Get
  End Property

  ''' <summary>
  ''' Hit-tests against the rectangles from the last paint, then updates the hover flags and the
  ''' cell tooltip.
  ''' </summary>
  Private Sub ItemMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
    m_MouseItem = GetItemAt(e.X, e.Y)
    SetMouseInside(m_MouseItem)
    SetToolTip(m_MouseItem, e.X, e.Y)

  End Sub

  ''' <summary>
  ''' Uses the hover flag from the last mouse move instead of hit-testing again. A left press over
  ''' no item passes Nothing to SetMouseDown, which clears focus and pressed state from all items.
  ''' </summary>
  Private Sub ItemMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)

    If (e.Button <> System.Windows.Forms.MouseButtons.Left) Then Exit Sub
    SetMouseDown(GetItemWithMouseInside())

  End Sub

  ''' <summary>
  ''' A click is raised only if the pointer is still over the pressed item. Releasing elsewhere just
  ''' clears the pressed state and repaints the item.
  ''' </summary>
  Private Sub ItemMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)

    If (e.Button <> System.Windows.Forms.MouseButtons.Left) Then Exit Sub
    Dim s As ScreenItem
    For Each s In m_Items
      If (s.MouseDown) Then
        s.MouseDown = False
        InvalidarRegion(s.Rect)
        If (s.MouseInside) Then
          RaiseEvent OnItemClick(s, False)
        End If
      End If

    Next

  End Sub

  ''' <summary>
  ''' Leaving the control clears hover and pressed flags, so a press dragged outside never produces
  ''' a click. Focus flags are left as they are.
  ''' </summary>
  Private Sub ItemMouseLeave(ByVal e As System.EventArgs)
    Dim s As ScreenItem
    For Each s In m_Items
      If (s.MouseDown OrElse s.MouseInside) Then
        s.MouseDown = False
        s.MouseInside = False
        InvalidarRegion(s.Rect)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Enter is always consumed, even when no item has focus. Tab plus Shift gives the key data for
  ''' Shift+Tab. The focus helpers return False when they wrap, which lets the base class move focus
  ''' to the next control.
  ''' </summary>
  Private Function ItemKey(ByVal Keydata As System.Windows.Forms.Keys) As Boolean

    If (Keydata = Keys.Enter) Then
      Dim s As ScreenItem
      For Each s In m_Items
        If (s.Focus) Then
          RaiseEvent OnItemClick(s, True)
          Return True
        End If
      Next
      Return True
    End If
    If (Keydata = Keys.Tab + Keys.Shift) Then
      Return SetPreviusItemWithFocus()
    ElseIf (Keydata = Keys.Tab) Then
      Return SetNextItemWithFocus()
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' Every item is tested and the last match is kept, so where boxes overlap, the one drawn on top
  ''' wins. Returns Nothing when the point is over no item.
  ''' </summary>
  Private Function GetItemAt(ByVal X As Integer, ByVal Y As Integer) As ScreenItem

    Dim ret As ScreenItem
    Dim s As ScreenItem

    For Each s In m_Items
      If (PuntoDentroDelItem(s, X, Y)) Then ret = s
    Next
    Return ret
  End Function

  ''' <summary>
  ''' Only items whose flag actually changes are repainted, so moving within one item causes no
  ''' repaint.
  ''' </summary>
  Private Sub SetMouseInside(ByVal Value As ScreenItem)
    Dim newMouseInside As Boolean
    Dim s As ScreenItem
    For Each s In m_Items
      newMouseInside = (s Is Value)
      If (s.MouseInside <> newMouseInside) Then
        s.MouseInside = newMouseInside
        InvalidarRegion(s.Rect)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Returns the first hovered item. If none is hovered, the loop ends and the function returns
  ''' Nothing, the default value for this return type.
  ''' </summary>
  Private Function GetItemWithMouseInside() As ScreenItem
    Dim s As ScreenItem
    For Each s In m_Items
      If (s.MouseInside) Then
        Return s
      End If
    Next

  End Function

  ''' <summary>
  ''' Makes Value the only focused and pressed item and clears both flags on every other item. Each
  ''' item is repainted only if its flags changed. Passing Nothing clears all items.
  ''' </summary>
  Private Sub SetMouseDown(ByVal Value As ScreenItem)

    Dim s As ScreenItem
    For Each s In m_Items
      If (s Is Value) Then
        If (Not s.Focus OrElse Not s.MouseDown) Then
          s.Focus = True
          s.MouseDown = True
          InvalidarRegion(s.Rect)
        End If
      ElseIf (s.Focus OrElse s.MouseDown) Then
        s.Focus = False
        s.MouseDown = False
        InvalidarRegion(s.Rect)
      End If
    Next
  End Sub
#End Region

#Region "Focus"

  ''' <summary>
  ''' Returns the first item with Focus set, or Nothing if there is none.
  ''' </summary>
  Private Function GetItemWithFocus() As ScreenItem

    Dim s As ScreenItem
    For Each s In m_Items
      If (s.Focus) Then
        Return s
      End If
    Next
    Return Nothing
  End Function

  ''' <summary>
  ''' Moves focus to the item after the focused one and returns True. For example, with three items
  ''' and focus on the second, the third gets focus. If the last item is focused or no item is, the
  ''' loop ends, item 0 gets focus and False is returned, so Tab then leaves the control.
  ''' </summary>
  Private Function SetNextItemWithFocus() As Boolean
    Dim found As Boolean
    Dim s As ScreenItem
    For Each s In m_Items
      If (found) Then
        s.Focus = True
        InvalidarRegion(s.Rect)
        Return True
      End If
      If (s.Focus) Then
        s.Focus = False
        InvalidarRegion(s.Rect)
        found = True
      End If
    Next
    If (m_Items.Count > 0) Then
      m_Items(0).Focus = True
    End If
    Return False
  End Function

  ''' <summary>
  ''' previus trails one item behind the loop. With focus on the third of three items, the second
  ''' gets focus and True is returned. If the first item is focused, previus stays Nothing, the last
  ''' item gets focus and False is returned. If no item is focused, previus ends at the last item,
  ''' which gets focus, and True is returned.
  ''' </summary>
  Private Function SetPreviusItemWithFocus() As Boolean
    Dim s As ScreenItem
    Dim previus As ScreenItem
    For Each s In m_Items
      If (s.Focus) Then
        s.Focus = False
        InvalidarRegion(s.Rect)
        Exit For
      Else
        previus = s
      End If
    Next
    If (previus Is Nothing) Then
      If (m_Items.Count > 0) Then
        m_Items(m_Items.Count - 1).Focus = True
      End If
      Return False
    Else
      previus.Focus = True
      InvalidarRegion(previus.Rect)
      Return True
    End If
  End Function
#End Region

  ''' <summary>
  ''' Converts control pixels to unzoomed units, then compares inclusively, so a point on the Right
  ''' or Bottom edge still counts as inside.
  ''' </summary>
  Private Function PuntoDentroDelItem(ByVal si As ScreenItem, ByVal X As Integer, ByVal Y As Integer) As Boolean

    Dim px As Integer = GetPosicionX(X)
    Dim py As Integer = GetPosicionY(Y)

    If (px < si.Rect.Left) Then Return False
    If (px > si.Rect.Right) Then Return False
    If (py < si.Rect.Top) Then Return False
    If (py > si.Rect.Bottom) Then Return False

    Return True
  End Function

  ''' <summary>
  ''' The same test against a cell's floating-point Rect, which DrawCelda records on each paint.
  ''' </summary>
  Private Function PuntoDentroDelCelda(ByVal sc As ScreenCelda, ByVal X As Integer, ByVal Y As Integer) As Boolean

    Dim px As Integer = GetPosicionX(X)
    Dim py As Integer = GetPosicionY(Y)

    If (px < sc.Rect.Left) Then Return False
    If (px > sc.Rect.Right) Then Return False
    If (py < sc.Rect.Top) Then Return False
    If (py > sc.Rect.Bottom) Then Return False

    Return True
  End Function

  ''' <summary>
  ''' Takes the first cell of the hovered item that contains the pointer. If there is none, or no
  ''' item is hovered, the stored cell and the tooltip are cleared.
  ''' </summary>
  Private Sub SetToolTip(ByVal Value As ScreenItem, ByVal X As Integer, ByVal Y As Integer)

    If (Value IsNot Nothing) Then
      Dim sc As ScreenCelda
      For Each sc In Value.Celdas
        If (PuntoDentroDelCelda(sc, X, Y)) Then
          m_MouseCelda = sc
          SetToolTipText(sc.ToolTipText)
          Exit Sub
        End If

      Next

    End If
    m_MouseCelda = Nothing
    SetToolTipText(Nothing)
  End Sub

  Private m_ToolTipText As String
  ''' <summary>
  ''' Skips the call when nothing changes, so the tooltip is not reset on every mouse move. An equal
  ''' non-empty text is skipped, and an empty or Nothing value is skipped when the old one was
  ''' already empty. A non-empty old text followed by an empty value goes through, which clears the
  ''' tooltip.
  ''' </summary>
  Private Sub SetToolTipText(ByVal Value As String)

    If (StrValid(m_ToolTipText)) Then
      If (StrValid(Value)) Then
        If (m_ToolTipText = Value) Then Exit Sub
      End If
    Else
      If (Not StrValid(Value)) Then Exit Sub
    End If

    m_ToolTipText = Value
    TT_Celdas.SetToolTip(Me, m_ToolTipText)
  End Sub
  '============================================================
  '  Esta funcion testea que un stribng sea valido para el
  '  propositp actual
  '============================================================
  Private Function StrValid(ByVal Value As String) As Boolean
    If (Value Is Nothing) Then Return False
    If (Value.Length = 0) Then Return False
    Return True
  End Function

  ''' <summary>
  ''' Nesting depth of BeginUpdate. Paint, Refresh and Update do nothing while it is above zero.
  ''' EndUpdate itself does not repaint.
  ''' </summary>
  Private m_ActualizarEnable As Integer

  Public Sub BeginUpdate()
    m_ActualizarEnable += 1
  End Sub

  Public Sub EndUpdate()
    m_ActualizarEnable -= 1
  End Sub

  ''' <summary>
  ''' The whole control rectangle is passed in, and DibujarImagen or the item layout then narrows
  ''' it. Any exception thrown while drawing is swallowed, which leaves a partly drawn frame.
  ''' </summary>
  Private Sub ScreenViewer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    Try
      If (m_ActualizarEnable = 0) Then
        DibujarGrafico(e.Graphics, New Rectangle(0, 0, Me.Width, Me.Height))
      End If
    Catch ex As Exception
      ' funcion publica, NO mostrar MessageBox !!
    End Try
  End Sub

  ''' <summary>
  ''' Both the image fit and the grid depend on the control's size, so the whole control is
  ''' repainted.
  ''' </summary>
  Private Sub ScreenViewer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    Invalidate()
  End Sub

  ''' <summary>
  ''' Maps an unzoomed item rectangle back to control pixels, padded by 2 on each side to cover the
  ''' 3-pixel borders. For example, (10,20,100,50) at zoom 2 with origin (9,59) becomes
  ''' (27,97,204,104).
  ''' </summary>
  Private Sub InvalidarRegion(ByVal R As Rectangle)

    Invalidate(New Rectangle((R.X * m_Zoom + m_X0) - 2, (R.Y * m_Zoom + m_Y0) - 2, (R.Width * m_Zoom) + 4, (R.Height * m_Zoom) + 4))
  End Sub

  ''' <summary>
  ''' Hides the base Refresh so that refreshes made during BeginUpdate are dropped rather than
  ''' queued.
  ''' </summary>
  Public Shadows Sub Refresh()
    If (m_ActualizarEnable = 0) Then
      MyBase.Refresh()
    End If
  End Sub
  Public Shadows Sub Update()
    If (m_ActualizarEnable = 0) Then
      MyBase.Update()
    End If
  End Sub


  ''' <summary>
  ''' A box made of an optional title row and a list of cells. It measures itself in GetItemSize,
  ''' and draws itself into whatever rectangle the viewer gives it, remembering that rectangle.
  ''' </summary>
  Public Class ScreenItem
    Private m_R As Rectangle
    Private m_Text As String
    Private m_ForeColor As Color = Color.Black
    Private m_BackColor As Color = Color.Silver
    Private m_StrFmt As New StringFormat()
    Private m_MouseInside As Boolean = False
    Private m_MouseDown As Boolean = False
    Private m_Focus As Boolean = False

    ''' <summary>
    ''' The default of -1 lies outside 0 to 1, so a new item is placed on the grid until both
    ''' positions are set within that range.
    ''' </summary>
    Private m_X As Single = -1
    Private m_Y As Single = -1

    ''' <summary>
    ''' Title format: centred both ways, with an ellipsis when trimmed, and only whole lines shown.
    ''' </summary>
    Public Sub New()
      m_StrFmt.LineAlignment = StringAlignment.Center
      m_StrFmt.Alignment = StringAlignment.Center
      m_StrFmt.Trimming = StringTrimming.EllipsisCharacter
      m_StrFmt.FormatFlags = StringFormatFlags.LineLimit
    End Sub

    ''' <summary>
    ''' There are three looks. At rest, the box has a white inner line and a raised gradient, plus a
    ''' sky-blue ring when both the control and the item have focus. Hovered and pressed, the
    ''' gradient is inverted. Hovered only or pressed only, the box gets an orange ring. The rows
    ''' then share the inner height equally; for example, a height of 66 with a title and two cells
    ''' gives rows of 20.
    ''' </summary>
    Public Overridable Sub DrawItem(ByVal g As System.Drawing.Graphics, ByVal Fnt As Font, ByVal R As Rectangle, ByVal Focus As Boolean)

      m_R = R

      g.SmoothingMode = SmoothingMode.HighQuality

      Dim CelW1 As Integer
      Dim CelH As Single
      Dim celPen As Pen

      Dim rzone As Rectangle = New Rectangle(m_R.X, m_R.Y, m_R.Width, m_R.Height)
      Dim rinner As Rectangle = New Rectangle(m_R.X + 1, m_R.Y + 1, m_R.Width - 2, m_R.Height - 2)

      If (Not m_MouseInside AndAlso Not m_MouseDown) Then
        DrawRoundRectangle(g, New Pen(Color.White, 2.0), rinner, 4)
        FillRoundRectangle(g, False, rzone, 4)
        If (Focus AndAlso m_Focus) Then
          DrawRoundRectangle(g, New Pen(Color.SkyBlue, 3.0), rinner, 4)
        End If

      ElseIf (m_MouseInside AndAlso m_MouseDown) Then
        DrawRoundRectangle(g, New Pen(Color.White, 2.0), rinner, 4)
        FillRoundRectangle(g, True, rzone, 4)
      Else
        FillRoundRectangle(g, False, rzone, 4)
        DrawRoundRectangle(g, New Pen(Color.Orange, 3.0), rinner, 4)

      End If

      celPen = New Pen(Color.Black, 1.0)
      DrawRoundRectangle(g, celPen, R, 4)
      g.SmoothingMode = SmoothingMode.Default

      ' Shifts the content one pixel while pressed, so the text appears to sink.
      If (m_MouseInside AndAlso m_MouseDown) Then
        R.Y += 1
        R.X += 1
      End If

      ' The title takes one row only when it is non-empty, matching the row count in GetItemSize.
      Dim CelN = m_Celdas.Count
      If (Not m_Text Is Nothing AndAlso m_Text.Length > 0) Then
        CelN += 1
      End If

      CelH = ((R.Height - 6) / CelN)

      Dim titH As Single = R.Y + 3
      Dim tit As RectangleF = New RectangleF(R.X + 3, titH, R.Width - 5, CelH)

      If (Not m_Text Is Nothing AndAlso m_Text.Length > 0) Then
        g.DrawString(Text, Fnt, New SolidBrush(m_ForeColor), tit, m_StrFmt)
        titH += CelH
      End If

      ' m_W1 is set by GetItemSize. DibujarItems always measures every item through GetItemMaxSize
      ' before drawing, so this value is current for the same font.
      CelW1 = m_W1

      For Each Celda As ScreenCelda In m_Celdas
        Dim rf As New RectangleF(R.X + 3, titH, R.Width - 5, CelH)

        Celda.DrawCelda(g, Fnt, rf, CelW1)
        titH += CelH
      Next

      ' A separator line is drawn under the title only when cells follow it.
      If (Not m_Text Is Nothing AndAlso m_Text.Length > 0 AndAlso m_Celdas.Count > 0) Then
        g.DrawLine(New Pen(m_ForeColor), tit.Left, tit.Bottom, tit.Right, tit.Bottom)
      End If
    End Sub

    ''' <summary>
    ''' Draws four straight edges inset by Cw, and a quarter arc of diameter 2*Cw at each corner.
    ''' The +1 extends each edge by one pixel toward its far-end corner arc.
    ''' </summary>
    Public Overridable Sub DrawRoundRectangle(ByVal g As System.Drawing.Graphics, ByVal Lpz As Pen, ByVal R As Rectangle, ByVal Cw As Integer)

      g.DrawLine(Lpz, R.Left, R.Top + Cw, R.Left, R.Bottom - Cw + 1)
      g.DrawLine(Lpz, R.Right, R.Top + Cw, R.Right, R.Bottom - Cw + 1)
      g.DrawLine(Lpz, R.Left + Cw, R.Top, R.Right - Cw + 1, R.Top)
      g.DrawLine(Lpz, R.Left + Cw, R.Bottom, R.Right - Cw + 1, R.Bottom)

      Dim c As Integer = 2 * Cw
      g.DrawArc(Lpz, R.Left, R.Top, c, c, 180, 90)
      g.DrawArc(Lpz, R.Right - c, R.Top, c, c, 270, 90)
      g.DrawArc(Lpz, R.Left, R.Bottom - c, c, c, 90, 90)
      g.DrawArc(Lpz, R.Right - c, R.Bottom - c, c, c, 0, 90)
    End Sub

    ''' <summary>
    ''' Fills two overlapping rectangles, one narrowed by Cw at the top and bottom and one at the
    ''' sides, plus four corner circles. Pushed swaps the gradient so the darker colour is on top.
    ''' </summary>
    Public Overridable Sub FillRoundRectangle(ByVal g As System.Drawing.Graphics, ByVal Pushed As Boolean, ByVal R As Rectangle, ByVal Cw As Integer)

      Dim br As Brush
      If (Pushed) Then
        br = New Drawing2D.LinearGradientBrush(R, m_BackColor, LightBackColor, LinearGradientMode.Vertical)
      Else
        br = New Drawing2D.LinearGradientBrush(R, LightBackColor, m_BackColor, LinearGradientMode.Vertical)
      End If

      Dim c As Integer = 2 * Cw
      g.FillRectangle(br, R.Left, R.Top + Cw, R.Width, R.Height - c)
      g.FillRectangle(br, R.Left + Cw, R.Top, R.Width - c, R.Height)
      g.FillEllipse(br, R.Left, R.Top, c, c)
      g.FillEllipse(br, R.Left, R.Bottom - c, c, c)
      g.FillEllipse(br, R.Right - c, R.Top, c, c)
      g.FillEllipse(br, R.Right - c, R.Bottom - c, c, c)

    End Sub
    '----------------------------------------------------
    '   CW1: Ancho de la primera columna  
    '   CW2: Ancho de los campos de precio
    '----------------------------------------------------
    Private m_W1 As Integer
    ''' <summary>
    ''' Width is the larger of the title and the widest value plus widest unit. Any spare width from
    ''' a long title goes to the value column. For example, title 120, CW1 50 and CW2 30 give m_W1
    ''' 90 and width 128. Height is one text row per title and cell, plus 6.
    ''' </summary>
    Public Overridable Function GetItemSize(ByVal g As System.Drawing.Graphics, ByVal Fnt As Font) As Size

      Dim Rh As Integer = GetTextHeight(g, Fnt)
      Dim Rn As Integer = 0
      Dim Rw As Integer = 0
      Dim CW1 As Integer = 0
      Dim CW2 As Integer = 0


      If (Not m_Text Is Nothing AndAlso m_Text.Length > 0) Then
        ' The trailing space adds a little padding to the measured title width.
        Rw = System.Math.Max(CType(Rw, Single), g.MeasureString(m_Text + " ", Fnt).Width)
        Rn += 1
      End If
      For Each Celda As ScreenCelda In m_Celdas
        CW1 = Math.Max(CW1, Celda.CeldaWidth1(g, Fnt))
        CW2 = Math.Max(CW2, Celda.CeldaWidth2(g, Fnt))
        Rn += 1
      Next

      ' Widens the cell columns when the title is wider than the value and unit columns together,
      ' and the extra width goes to the value column through m_W1.
      Rw = Math.Max(Rw, CW1 + CW2)
      m_W1 = Rw - CW2

      Return New Size(Rw + 8, Rn * Rh + 6)
    End Function


    ''' <summary>
    ''' The height of one digit plus 1 is used as the height of each row.
    ''' </summary>
    Public Overridable Function GetTextHeight(ByVal g As System.Drawing.Graphics, ByVal Fnt As Font) As Integer
      Return g.MeasureString("0", Fnt).Height + 1
    End Function
    Public Property Text As String
    Get
      Return m_Text
    End Get
    Set(ByVal Value As String)
      m_Text = Value
    End Set
    End Property
    Public ReadOnly Property Celdas As ColeccionDeScreenCeldas
    Get
      Return m_Celdas
    End Get
    End Property
    Public Property BackColor As Color
    Get
      Return m_BackColor
    End Get
    Set(ByVal Value As Color)
      m_BackColor = Value
    End Set
    End Property

    ''' <summary>
    ''' Adds 128 to each channel, capped at 255. For example, the default Silver (192,192,192)
    ''' becomes white, and (0,0,128) becomes (128,128,255).
    ''' </summary>
    Public ReadOnly Property LightBackColor As Color
    Get
      Return Color.FromArgb(Math.Min(m_BackColor.R + 128, 255), Math.Min(m_BackColor.G + 128, 255), Math.Min(m_BackColor.B + 128, 255))
    End Get
    End Property

    Public Property ForeColor As Color
    Get
      Return m_ForeColor
    End Get
    Set(ByVal Value As Color)
      m_ForeColor = Value
    End Set
    End Property

    ''' <summary>
    ''' The fraction of the layout area's width at which the box centre lands. A value outside 0 to
    ''' 1, on either axis, puts the item on the grid instead.
    ''' </summary>
    Public Property PosicionX As Single
    Get
      Return m_X
    End Get
    Set(ByVal Value As Single)
      m_X = Value
    End Set
    End Property

    Public Property PosicionY As Single
    Get
      Return m_Y
    End Get
    Set(ByVal Value As Single)
      m_Y = Value
    End Set
    End Property


    Public Property MouseInside As Boolean
    Get
      Return m_MouseInside
    End Get
    Set(ByVal Value As Boolean)
      m_MouseInside = Value
    End Set
    End Property
    Public Property MouseDown As Boolean
    Get
      Return m_MouseDown
    End Get
    Set(ByVal Value As Boolean)
      m_MouseDown = Value
    End Set
    End Property
    Public Property Focus As Boolean
    Get
      Return m_Focus
    End Get
    Set(ByVal Value As Boolean)
      m_Focus = Value
    End Set
    End Property

    ''' <summary>
    ''' The last rectangle passed to DrawItem, in unzoomed units. It is used for hit testing and
    ''' partial repaints.
    ''' </summary>
    Public ReadOnly Property Rect As Rectangle
    Get
      Return m_R
    End Get
    End Property


    Private m_Celdas As New ColeccionDeScreenCeldas
  End Class

  ''' <summary>
  ''' One row of a box. DrawCelda receives the row rectangle and the width of the first column.
  ''' CeldaWidth1 and CeldaWidth2 report the widths that GetItemSize combines across rows. Rect must
  ''' return the last drawn rectangle, because the tooltip hit test uses it.
  ''' </summary>
  Public MustInherit Class ScreenCelda

    Public Sub New()
    End Sub
    Public MustOverride Sub DrawCelda(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font, _
                  ByVal R As System.Drawing.RectangleF, ByVal W1 As Integer)

    Public MustOverride Function CeldaWidth1(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font) As Integer
    Public MustOverride Function CeldaWidth2(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font) As Integer

    Public MustOverride Property Text As String
    Public MustOverride Property ForeColor As Color
    Public MustOverride Property BackColor As Color
    Public MustOverride Property ToolTipText As String
    Public MustOverride ReadOnly Property Rect As RectangleF
    Public MustOverride Property FillBackColor As Boolean
  End Class

    ''' <summary>
    ''' A single centred text that spans the whole row. It reports its width as column 1 and 0 as
    ''' column 2.
    ''' </summary>
    Public Class ScreenCeldaTexto
        Inherits ScreenCelda
        Public Sub New(ByVal Texto As String)
            m_Texto = Texto
            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Center
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub
        Public Sub New(ByVal Texto As String, ByVal ForeColor As System.Drawing.Color, ByVal BackColor As System.Drawing.Color)
            m_Texto = Texto
            m_ForeColor = ForeColor : m_BackColor = BackColor
            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Center
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub

        Private m_Texto As String
        Private m_sf As New StringFormat

        Private m_ForeColor As Color = Color.Black
        Private m_BackColor As Color = Color.White
        Private m_ToolTipText As String

        Private m_Rf As RectangleF

        Private m_FillBackColor As Boolean = False

        ''' <summary>
        ''' W1 is not used, so the text is centred across the full row.
        ''' </summary>
        Public Overrides Sub DrawCelda(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font, _
                                         ByVal R As System.Drawing.RectangleF, ByVal W1 As Integer)
            m_Rf = R

            If (FillBackColor) Then
                g.FillRectangle(New SolidBrush(m_BackColor), R)
            End If
            g.DrawString(m_Texto, F, New SolidBrush(m_ForeColor), R, m_sf)
        End Sub

        ''' <summary>
        ''' The trailing space pads the measured width.
        ''' </summary>
        Public Overrides Function CeldaWidth1(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font) As Integer
            Return g.MeasureString(m_Texto + " ", F).Width
        End Function
        Public Overrides Function CeldaWidth2(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font) As Integer
            Return 0
        End Function

        Public Overrides Property Text() As String
            Get
                Return m_Texto
            End Get
            Set(ByVal Value As String)
                m_Texto = Value
            End Set
        End Property

        Public Overrides Property ForeColor() As System.Drawing.Color
            Get
                Return m_ForeColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                m_ForeColor = Value
            End Set
        End Property

        Public Overrides Property BackColor() As System.Drawing.Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                m_BackColor = Value
            End Set
        End Property

        Public Overrides Property ToolTipText() As String
            Get
                Return m_ToolTipText
            End Get
            Set(ByVal Value As String)
                m_ToolTipText = Value
            End Set
        End Property

        Public Overrides ReadOnly Property Rect() As System.Drawing.RectangleF
            Get
                Return m_Rf
            End Get
        End Property

        Public Overrides Property FillBackColor() As Boolean
            Get
                Return m_FillBackColor
            End Get
            Set(ByVal Value As Boolean)
                m_FillBackColor = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Holds several texts and shows only the one at TextoIndex. Its measured width is the widest
    ''' of all the texts, so switching the index does not change the size of the box.
    ''' </summary>
    Public Class ScreenCeldaTextos
        Inherits ScreenCelda
        ''' <summary>
        ''' Creates CantTextos empty entries, which can be filled through the default Texto
        ''' property.
        ''' </summary>
        Public Sub New(ByVal CantTextos As Integer)
            ReDim m_Textos(CantTextos - 1)

            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Center
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub
        Public Sub New(ByVal Textos() As String)
            m_Textos = Textos

            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Center
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub
        Public Sub New(ByVal Texto0 As String, ByVal Texto1 As String, ByVal Texto2 As String)
            Me.New(New String() {Texto0, Texto1, Texto2})
        End Sub
        Public Sub New(ByVal Textos() As String, ByVal ForeColor As System.Drawing.Color, ByVal BackColor As System.Drawing.Color)
            m_Textos = Textos
            m_ForeColor = ForeColor : m_BackColor = BackColor
            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Center
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub

        Private m_Textos() As String
        Private m_TxtIdx As Integer
        Private m_sf As New StringFormat

        Private m_ForeColor As Color = Color.Black
        Private m_BackColor As Color = Color.White
        Private m_ToolTipText As String

        Private m_Rf As RectangleF

        Private m_FillBackColor As Boolean = False
        Public Overrides Sub DrawCelda(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font, _
                                               ByVal R As System.Drawing.RectangleF, ByVal W1 As Integer)
            m_Rf = R

            If (FillBackColor) Then
                g.FillRectangle(New SolidBrush(m_BackColor), R)
            End If
            ' When there are no texts or the index is past the end, only the background is drawn.
            If (m_Textos Is Nothing) Then Exit Sub
            If (m_TxtIdx >= m_Textos.Length) Then Exit Sub
            g.DrawString(m_Textos(m_TxtIdx), F, New SolidBrush(m_ForeColor), R, m_sf)
        End Sub

        ''' <summary>
        ''' Measures every text, not just the shown one, with a space added to each.
        ''' </summary>
        Public Overrides Function CeldaWidth1(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font) As Integer
            Dim w As Integer = 0
            If (m_Textos IsNot Nothing) Then
                For Each s As String In m_Textos
                    w = System.Math.Max(CType(w, Single), g.MeasureString(s + " ", F).Width)
                Next
            End If
            Return w
        End Function
        Public Overrides Function CeldaWidth2(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font) As Integer
            Return 0
        End Function

        ''' <summary>
        ''' Reads and writes only the entry at TextoIndex. If the index is past the end, the getter
        ''' returns Nothing and the setter does nothing.
        ''' </summary>
        Public Overrides Property Text() As String
            Get
                If (m_Textos Is Nothing) Then Return Nothing
                If (m_TxtIdx >= m_Textos.Length) Then Return Nothing
                Return m_Textos(m_TxtIdx)
            End Get
            Set(ByVal Value As String)
                If (m_Textos Is Nothing) Then Exit Property
                If (m_TxtIdx >= m_Textos.Length) Then Exit Property
                m_Textos(m_TxtIdx) = Value
            End Set
        End Property

        ''' <summary>
        ''' Direct access to any entry. The index is not checked here, so the usual array bounds
        ''' rules apply.
        ''' </summary>
        Default Public Property Texto(ByVal Indice As Integer) As String
            Get
                Return m_Textos(Indice)
            End Get
            Set(ByVal Value As String)
                m_Textos(Indice) = Value
            End Set
        End Property

        ''' <summary>
        ''' The index is not checked here; DrawCelda and Text tolerate values past the end.
        ''' </summary>
        Public Property TextoIndex() As Integer
            Get
                Return m_TxtIdx
            End Get
            Set(ByVal Value As Integer)
                m_TxtIdx = Value
            End Set
        End Property
        Public Overrides Property ForeColor() As System.Drawing.Color
            Get
                Return m_ForeColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                m_ForeColor = Value
            End Set
        End Property

        Public Overrides Property BackColor() As System.Drawing.Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                m_BackColor = Value
            End Set
        End Property

        Public Overrides Property ToolTipText() As String
            Get
                Return m_ToolTipText
            End Get
            Set(ByVal Value As String)
                m_ToolTipText = Value
            End Set
        End Property

        Public Overrides ReadOnly Property Rect() As System.Drawing.RectangleF
            Get
                Return m_Rf
            End Get
        End Property
        Public Overrides Property FillBackColor() As Boolean
            Get
                Return m_FillBackColor
            End Get
            Set(ByVal Value As Boolean)
                m_FillBackColor = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' A value drawn right-aligned in the first W1 pixels of the row, followed by a unit drawn
    ''' left-aligned in the rest. Unlike the text cells, its background is filled by default.
    ''' </summary>
    Public Class ScreenCeldaValor
        Inherits ScreenCelda
        Public Sub New(ByVal Valor As String, ByVal Unidad As String)
            m_Valor = Valor : m_Unidad = Unidad
            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Near
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub
        Public Sub New(ByVal Valor As String, ByVal Unidad As String, ByVal ToolTipText As String)
            m_Valor = Valor : m_Unidad = Unidad
            m_ToolTipText = ToolTipText

            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Near
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub
        Public Sub New(ByVal Valor As String, ByVal Unidad As String, ByVal ForeColor As System.Drawing.Color, ByVal BackColor As System.Drawing.Color)
            m_Valor = Valor : m_Unidad = Unidad
            m_ForeColor = ForeColor : m_BackColor = BackColor

            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Near
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub
        Public Sub New(ByVal Valor As String, ByVal Unidad As String, ByVal ForeColor As System.Drawing.Color, ByVal BackColor As System.Drawing.Color, ByVal ToolTipText As String)
            m_Valor = Valor : m_Unidad = Unidad
            m_ForeColor = ForeColor : m_BackColor = BackColor

            m_ToolTipText = ToolTipText

            m_sf.LineAlignment = StringAlignment.Center
            m_sf.Alignment = StringAlignment.Near
            m_sf.Trimming = StringTrimming.EllipsisCharacter
            m_sf.FormatFlags = StringFormatFlags.LineLimit
        End Sub

        Private m_Valor As String
        Private m_Unidad As String

        Private m_sf As New StringFormat

        Private m_ForeColor As Color = Color.Black
        Private m_BackColor As Color = Color.White
        Private m_ToolTipText As String
        Private m_Bold As Boolean

        Private m_Rf As RectangleF

        ''' <summary>
        ''' True by default, so value rows get their BackColor behind them unless this is turned
        ''' off.
        ''' </summary>
        Private m_FillBackColor As Boolean = True

        Public Property Valor As String
        Get
            Return m_Valor
        End Get
        Set(ByVal Value As String)
            m_Valor = Value
        End Set
        End Property

        Public Property Unidad As String
        Get
            Return m_Unidad
        End Get
        Set(ByVal Value As String)
            m_Unidad = Value
        End Set
        End Property

        ''' <summary>
        ''' While m_Bold is False, as it starts, the value is drawn with a bold copy of F, which is
        ''' disposed at the end. The unit always uses F. r1 is W1 wide and r2 takes the rest, so the
        ''' units of all rows line up at the same X.
        ''' </summary>
        Public Overrides Sub DrawCelda(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font, _
                 ByVal R As System.Drawing.RectangleF, ByVal W1 As Integer)

            m_Rf = R

            Dim Fb As Font
            If (m_Bold) Then
                Fb = F
            Else
                Fb = New Font(F, FontStyle.Bold)
            End If
            Dim r1 As New RectangleF(R.X, R.Y, W1, R.Height)
            Dim r2 As New RectangleF(r1.Right, R.Y, R.Width - r1.Width, R.Height)

            If (FillBackColor) Then
                g.FillRectangle(New SolidBrush(m_BackColor), R)
            End If
            Dim brush As New SolidBrush(m_ForeColor)

            ' The shared format is switched to Far for the value and then back to Near for the
            ' unit, which leaves it as the constructors set it.
            m_sf.Alignment = StringAlignment.Far
            g.DrawString(m_Valor, Fb, brush, r1, m_sf)

            m_sf.Alignment = StringAlignment.Near
            g.DrawString(m_Unidad, F, brush, r2, m_sf)
            If (Fb IsNot F) Then Fb.Dispose()

        End Sub

        ''' <summary>
        ''' Uses the same bold choice as DrawCelda, so the measured width matches what is drawn. The
        ''' width is never less than that of "888.88", so short values still leave a common value
        ''' column.
        ''' </summary>
        Public Overrides Function CeldaWidth1(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font) As Integer
            Dim fb As Font
            If (m_Bold) Then
                fb = F
            Else
                fb = New Font(F, FontStyle.Bold)
            End If
            Dim W2 As Single = g.MeasureString(m_Valor, fb).Width
            Dim W3 As SizeF = g.MeasureString("888.88", fb)
            If (fb IsNot F) Then fb.Dispose()
            Return Math.Max(W2, W3.Width)
        End Function

        ''' <summary>
        ''' The unit width plus one space, used as column 2 in GetItemSize.
        ''' </summary>
        Public Overrides Function CeldaWidth2(ByVal g As System.Drawing.Graphics, ByVal F As System.Drawing.Font) As Integer
            Return g.MeasureString(m_Unidad + " ", F).Width

        End Function

        ''' <summary>
        ''' Text maps onto Valor, so a generic ScreenCelda caller reads and writes the value and
        ''' leaves the unit untouched.
        ''' </summary>
        Public Overrides Property Text() As String
            Get
                Return m_Valor
            End Get
            Set(ByVal Value As String)
                m_Valor = Value
            End Set
        End Property

        Public Overrides Property ForeColor() As System.Drawing.Color
            Get
                Return m_ForeColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                m_ForeColor = Value
            End Set
        End Property

        Public Overrides Property BackColor() As System.Drawing.Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                m_BackColor = Value
            End Set
        End Property

        Public Overrides Property ToolTipText() As String
            Get
                Return m_ToolTipText
            End Get
            Set(ByVal Value As String)
                m_ToolTipText = Value
            End Set
        End Property

        Public Overrides ReadOnly Property Rect() As System.Drawing.RectangleF
            Get
                Return m_Rf
            End Get
        End Property

        Public Overrides Property FillBackColor() As Boolean
            Get
                Return m_FillBackColor
            End Get
            Set(ByVal Value As Boolean)
                m_FillBackColor = Value
            End Set
        End Property


    End Class

End Class
