' Stands in for the outside multi-column combo control slcMultiCombo (namespace slcMultiCombo).
' A text box with a drop-down list: typing (or Down/F4 or the arrow button) raises Dropdown, in
' which the program fills Table from what was typed (MyText); the rows of Table are listed, in a
' grid laid over the form below the box, with the columns in ColumnsToDisplay, and picking one by mouse or keys (Up/Down, PageUp/PageDown,
' Enter; Escape closes) sets SelectedRow, MyId (the DisplayMember column) and MyText, and raises
' AfterSelectEvent. Typing again clears MyId and SelectedRow.
Imports System.ComponentModel

Namespace slcMultiCombo

    <DefaultEvent("AfterSelectEvent")>
    Public Class slcMultiCombo
        Inherits UserControl

        Public Event Dropdown()
        Public Event AfterSelectEvent()

        Private Const MaxVisibleRows As Integer = 12

        Private ReadOnly _text As New TextBox
        Private ReadOnly _button As New Button
        Private ReadOnly _grid As New DataGridView With {.Visible = False, .BorderStyle = BorderStyle.FixedSingle}
        Private _table As DataTable
        Private _columns As String()
        Private _selectedRow As DataRow
        Private _myId As String = ""
        Private _settingText As Boolean
        Private _lostFocusPending As Boolean

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            _text.Dock = DockStyle.Fill
            _text.BackColor = SystemColors.Window
            _button.Dock = DockStyle.Right
            _button.Width = 18
            _button.TabStop = False
                        Controls.Add(_text)
            Controls.Add(_button)

            _grid.ReadOnly = True
            _grid.AllowUserToAddRows = False
            _grid.AllowUserToDeleteRows = False
            _grid.AllowUserToResizeRows = False
            _grid.RowHeadersVisible = False
            _grid.MultiSelect = False
            _grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            _grid.BackgroundColor = SystemColors.Window
            _grid.BindingContext = New BindingContext

            AddHandler _text.TextChanged, AddressOf Text_TextChanged
            AddHandler _text.KeyDown, AddressOf Text_KeyDown
            AddHandler _text.LostFocus, AddressOf Text_LostFocus
            AddHandler _button.Click, AddressOf Button_Click
            AddHandler _button.Paint, AddressOf Button_Paint
            AddHandler _grid.CellClick, AddressOf Grid_CellClick
            AddHandler _grid.KeyDown, AddressOf Grid_KeyDown
            AddHandler _grid.LostFocus, AddressOf Grid_LostFocus
        End Sub

        ' The list is a child of the form, not of the combo: it goes with the combo.
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _grid.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The id of the picked row (its DisplayMember column); "" when none is picked.</summary>
        Public Property MyId As String
            Get
                Return _myId
            End Get
            Set(value As String)
                _myId = If(value, "")
            End Set
        End Property

        ''' <summary>The text in the box: what the user typed, or the name of the picked row.</summary>
        Public Property MyText As String
            Get
                Return _text.Text
            End Get
            Set(value As String)
                _settingText = True
                Try
                    _text.Text = If(value, "")
                Finally
                    _settingText = False
                End Try
            End Set
        End Property

        ''' <summary>The text in the box, as MyText (the program reads it as Text too).</summary>
        Public Overrides Property Text As String
            Get
                Return MyText
            End Get
            Set(value As String)
                MyText = value
            End Set
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Table As DataTable
            Get
                Return _table
            End Get
            Set(value As DataTable)
                _table = value
                If _grid.Visible Then BindList()
            End Set
        End Property

        ''' <summary>The column whose value becomes MyId.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property DisplayMember As String = ""

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ColumnsToDisplay As String()
            Get
                Return _columns
            End Get
            Set(value As String())
                _columns = value
                If _grid.Visible Then BindList()
            End Set
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property SelectedRow As DataRow
            Get
                Return _selectedRow
            End Get
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            _text.Focus()
        End Sub

        ' A drop-down window of its own (ToolStripDropDown) took the keys typed into the box and
        ' showed its grid out of sight under Mono: the list is laid over the form instead.
        Private Sub OpenList()
            RaiseEvent Dropdown()
            Dim host As Form = FindForm()
            If host Is Nothing Then Return
            If _grid.Parent IsNot host Then host.Controls.Add(_grid)
            ' Shown before it is filled: a hidden grid measures its cells too narrow.
            _grid.Location = host.PointToClient(PointToScreen(New Point(0, Height)))
            _grid.BringToFront()
            _grid.Visible = True
            BindList()
            ' No room below the box in the form: the list opens above it, as a drop-down does.
            If _grid.Bottom > host.ClientSize.Height Then _grid.Top -= Height + _grid.Height
            If _grid.Rows.Count = 0 Then CloseList()
            _text.Focus()
        End Sub

        Private Sub CloseList()
            If Not _grid.Visible Then Return
            _grid.Visible = False
            ' Focus went from the list to elsewhere: the box has been left.
            If _lostFocusPending AndAlso Not _text.Focused Then
                _lostFocusPending = False
                OnLostFocus(EventArgs.Empty)
            End If
        End Sub

        Private Sub BindList()
            _grid.DataSource = Nothing
            If _table Is Nothing Then Return
            _grid.DataSource = _table
            Dim order = 0
            If _columns IsNot Nothing AndAlso _columns.Length > 0 Then
                For Each col As DataGridViewColumn In _grid.Columns
                    col.Visible = False
                Next
                For Each colName In _columns
                    Dim col = _grid.Columns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) String.Equals(c.DataPropertyName, colName, StringComparison.OrdinalIgnoreCase))
                    If col Is Nothing Then Continue For
                    col.Visible = True
                    col.DisplayIndex = order
                    order += 1
                Next
            End If

            Dim width = 2
            For Each col As DataGridViewColumn In _grid.Columns
                If Not col.Visible Then Continue For
                ' Mono's GetPreferredWidth gives a few pixels: the header and cell texts are measured.
                Dim textWidth = TextRenderer.MeasureText(col.HeaderText, _grid.Font).Width
                For Each gridRow As DataGridViewRow In _grid.Rows
                    textWidth = Math.Max(textWidth, TextRenderer.MeasureText(Convert.ToString(gridRow.Cells(col.Index).FormattedValue), _grid.Font).Width)
                Next
                col.Width = Math.Min(300, textWidth + 10)
                width += col.Width
            Next
            If _grid.Rows.Count > MaxVisibleRows Then width += SystemInformation.VerticalScrollBarWidth
            Dim rowHeight = If(_grid.Rows.Count > 0, _grid.Rows(0).Height, _grid.RowTemplate.Height)
            Dim height = _grid.ColumnHeadersHeight + rowHeight * Math.Max(1, Math.Min(_grid.Rows.Count, MaxVisibleRows)) + 3
            Dim size As New Size(Math.Max(Me.Width, Math.Min(width, 900)), height)
            _grid.Size = size
            If _grid.Rows.Count > 0 Then MoveTo(0)
        End Sub

        Private Sub MoveTo(index As Integer)
            If _grid.Rows.Count = 0 Then Return
            index = Math.Max(0, Math.Min(_grid.Rows.Count - 1, index))
            Dim firstVisible = _grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
            If firstVisible Is Nothing Then Return
            _grid.CurrentCell = _grid.Rows(index).Cells(firstVisible.Index)
            _grid.Rows(index).Selected = True
        End Sub

        Private Sub Pick(rowIndex As Integer)
            If rowIndex < 0 OrElse rowIndex >= _grid.Rows.Count Then Return
            Dim view = TryCast(_grid.Rows(rowIndex).DataBoundItem, DataRowView)
            If view Is Nothing Then Return
            Dim row = view.Row
            _lostFocusPending = False
            _text.Focus()
            CloseList()
            _selectedRow = row
            Dim idColumn = If(row.Table.Columns.Contains(DisplayMember), DisplayMember, row.Table.Columns(0).ColumnName)
            MyId = Convert.ToString(row(idColumn))
            MyText = Convert.ToString(row(TextColumn(row.Table, idColumn)))
            _text.SelectAll()
            RaiseEvent AfterSelectEvent()
        End Sub

        ''' <summary>The column shown in the box once a row is picked: Name, else the first shown column that is not the id.</summary>
        Private Function TextColumn(table As DataTable, idColumn As String) As String
            If table.Columns.Contains("Name") Then Return "Name"
            Dim shown = If(_columns IsNot Nothing AndAlso _columns.Length > 0, _columns, table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
            For Each colName In shown
                If table.Columns.Contains(colName) AndAlso Not String.Equals(colName, idColumn, StringComparison.OrdinalIgnoreCase) Then Return colName
            Next
            Return idColumn
        End Function

        Private Sub Text_TextChanged(sender As Object, e As EventArgs)
            If _settingText OrElse Not _text.Focused Then Return
            _myId = ""
            _selectedRow = Nothing
            OpenList()
        End Sub

        Private Sub Text_KeyDown(sender As Object, e As KeyEventArgs)
            Dim current = If(_grid.CurrentCell Is Nothing, -1, _grid.CurrentCell.RowIndex)
            Select Case e.KeyCode
                Case Keys.F4
                    If _grid.Visible Then CloseList() Else OpenList()
                Case Keys.Down
                    If Not _grid.Visible Then OpenList() Else MoveTo(current + 1)
                Case Keys.Up
                    If Not _grid.Visible Then Return
                    MoveTo(current - 1)
                Case Keys.PageDown
                    If Not _grid.Visible Then Return
                    MoveTo(current + MaxVisibleRows)
                Case Keys.PageUp
                    If Not _grid.Visible Then Return
                    MoveTo(current - MaxVisibleRows)
                Case Keys.Enter
                    If Not _grid.Visible OrElse current < 0 Then Return
                    Pick(current)
                Case Keys.Escape
                    If Not _grid.Visible Then Return
                    CloseList()
                Case Else
                    Return
            End Select
            e.Handled = True
            e.SuppressKeyPress = True
        End Sub

        ' Enter while the list is open picks its row before the form's AcceptButton can take it.
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If keyData = Keys.Enter AndAlso _grid.Visible AndAlso _grid.CurrentCell IsNot Nothing Then
                Pick(_grid.CurrentCell.RowIndex)
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Private Sub Text_LostFocus(sender As Object, e As EventArgs)
            ' Focus may only be passing to the list; decide once it has settled.
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf AfterTextLostFocus)) Else OnLostFocus(EventArgs.Empty)
        End Sub

        Private Sub AfterTextLostFocus()
            If _text.Focused Then Return
            If _grid.Visible AndAlso _grid.ContainsFocus Then
                _lostFocusPending = True
                Return
            End If
            If _grid.Visible Then _grid.Visible = False
            OnLostFocus(EventArgs.Empty)
        End Sub

        Private Sub Grid_LostFocus(sender As Object, e As EventArgs)
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf AfterGridLostFocus))
        End Sub

        Private Sub AfterGridLostFocus()
            If Not _text.Focused AndAlso Not _grid.ContainsFocus Then CloseList()
        End Sub

        Private Sub Button_Click(sender As Object, e As EventArgs)
            _text.Focus()
            If _grid.Visible Then CloseList() Else OpenList()
        End Sub

        Private Sub Button_Paint(sender As Object, e As PaintEventArgs)
            Dim r = _button.ClientRectangle
            Dim cx = r.Width \ 2
            Dim cy = r.Height \ 2
            Dim arrow = {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)}
            Using b As New SolidBrush(If(Enabled, SystemColors.ControlText, SystemColors.GrayText))
                e.Graphics.FillPolygon(b, arrow)
            End Using
        End Sub

        Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 Then Pick(e.RowIndex)
        End Sub

        Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso _grid.CurrentCell IsNot Nothing Then
                e.Handled = True
                Pick(_grid.CurrentCell.RowIndex)
            ElseIf e.KeyCode = Keys.Escape Then
                e.Handled = True
                CloseList()
                _text.Focus()
            End If
        End Sub

    End Class

End Namespace
