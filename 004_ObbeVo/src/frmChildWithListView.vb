' Shows tabular data in lvwMain, taken either from a SQL SELECT run over SQLite or from the body
' text of a page loaded in the hidden webSource browser. Both sources come down to one text
' format, which FillListView parses: rows end in "<BR>", fields are split by "~", the first row
' holds the headers, and the first field of every row is kept out of sight as the item's Tag id.
' After each fill, columns whose values all look numeric are right-aligned, negative values turn
' red, the earlier selection is restored by id, and buttons that need a selection are enabled or
' disabled to match. Double-clicking a row runs the first enabled edit button, and clicking a
' header sorts through ClsListViewColumnSorter.
#Region "Imports"
Imports System.Data.SQLite
Imports System.Text

#End Region

Public Class frmChildWithListView

#Region "Params and properties"
#Region "Events"
    Public Event SelectedIndexChanged()
#End Region

    ''' <summary>
    ''' Holds either SQL text or an address for webSource; UpdateList picks the path by whether it
    ''' starts with "SELECT ".
    ''' </summary>
    Private _UpdateSource As String

    Private ColumnSorter As ClsListViewColumnSorter

    ''' <summary>
    ''' Only the first selected item is returned, or Nothing when the selection is empty.
    ''' </summary>
    Public ReadOnly Property SelectedItem() As System.Windows.Forms.ListViewItem
        Get
            If lvwMain.SelectedItems.Count = 0 Then
                Return Nothing
            Else
                Return lvwMain.SelectedItems.Item(0)
            End If
        End Get
    End Property

    ''' <summary>
    ''' As the default property, form(2) reads subitem 2 of the first selected item. Index 0 is the
    ''' visible item text, which is the second field of the source row, because the first field goes
    ''' into the Tag.
    ''' </summary>
    Default Public ReadOnly Property SelectedSubitemText(ByVal Index As Integer) As String
        Get
            If lvwMain.SelectedItems.Count = 0 Then
                Return Nothing
            Else
                Return lvwMain.SelectedItems.Item(0).SubItems(Index).Text
            End If
        End Get
    End Property

#End Region

#Region "Subs and functions"
    Public Sub AddCopyButton()

        ' The copy button is not flagged as needing a selection, so it stays enabled even when no
        ' row is selected.
        AddButton("&Copiar", "Copiar el contenido de la lista al portapapeles", ModCommon.Img32("Copy"), New frmChild.ClickHandler(AddressOf Copy_Click), False)

    End Sub

    ''' <summary>
    ''' Builds tab-separated text of the visible columns; the Tag id is not copied. Headers "A","B"
    ''' and a row "1","2" give "A\tB\t\r\n1\t2\r\n": every header gets a trailing tab, while data
    ''' cells get tabs only between them.
    ''' </summary>
    Sub Copy_Click()

        Dim strText As New System.Text.StringBuilder

        For I = 0 To lvwMain.Columns.Count - 1
            strText.Append(lvwMain.Columns.Item(I).Text)
            strText.Append(vbTab)
        Next
        strText.Append(vbCrLf)

        For I = 0 To lvwMain.Items.Count - 1
            For J = 0 To lvwMain.Columns.Count - 1
                ' A row with fewer fields than the header gives empty cells for the missing ones.
                If J < lvwMain.Items.Item(I).SubItems.Count Then strText.Append(lvwMain.Items.Item(I).SubItems(J).Text)
                If J < lvwMain.Columns.Count - 1 Then
                    strText.Append(vbTab)
                End If
            Next
            strText.Append(vbCrLf)
        Next

        ' Replaces whatever the clipboard held with the whole list, selected or not.
        My.Computer.Clipboard.SetText(strText.ToString)

    End Sub

    ''' <summary>
    ''' Reads the current items, so it has to run after a fill to reflect the new data.
    ''' </summary>
    Sub AlignColumns()
        For Each oColumn As ColumnHeader In Me.lvwMain.Columns

            If IsAllNumeric(oColumn.Index) Then
                oColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Else
                oColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
            End If

        Next
    End Sub

    Private Sub lvwMain_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwMain.MouseDoubleClick
        Dim oMousePoint As Point = Me.lvwMain.PointToClient(Cursor.Position)

        If IsNothing(oMousePoint) = False Then
            ' GetItemAt returns Nothing when the double-click lands on empty space, and then
            ' nothing runs.
            Dim lvwItem As ListViewItem = Me.lvwMain.GetItemAt(oMousePoint.X, oMousePoint.Y)

            If IsNothing(lvwItem) = False Then
                lvwItem.Selected = True

                For Each oButton As System.Windows.Forms.ToolStripButton In Me.tlsRightButtons.Items
                    ' Only the first button flagged as an edit button that is also enabled is
                    ' invoked; disabled edit buttons are passed over.
                    If CType(oButton.Tag, frmChild.SToolStripButtonTag).IsEditButton = True Then
                        If oButton.Enabled = True Then
                            CType(oButton.Tag, frmChild.SToolStripButtonTag).ClickEventHandler.Invoke()
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs _UpdateSource as a SQLite command and writes the result into the same "~"/"&lt;BR&gt;"
    ''' text the web source gives, then hands it to FillListView. The Finally closes the connection
    ''' even when the query throws; the exception still propagates, so the list is then left
    ''' unchanged.
    ''' </summary>
    Sub UpdateListByQuery()
        Dim strResult As New System.Text.StringBuilder

        ClsDatabase.ConnectionOpen()

        Try
            Using oCommand As New SQLiteCommand(Me._UpdateSource, ClsDatabase.Connection), oReader As SQLiteDataReader = oCommand.ExecuteReader

                ' Column names
                For I = 0 To oReader.FieldCount - 1
                    strResult.Append(oReader.GetName(I))
                    If I < (oReader.FieldCount - 1) Then
                        strResult.Append("~")
                    Else
                        strResult.Append("<BR>")
                        strResult.Append(vbCrLf)
                    End If
                Next

                While oReader.Read
                    ' Values
                    For I = 0 To oReader.FieldCount - 1
                        ' Line feeds are stripped from each value because FillListView splits rows
                        ' on them, so "a\nb" becomes "ab".
                        strResult.Append(oReader.GetValue(I).ToString.Replace(vbLf, String.Empty))
                        If I < (oReader.FieldCount - 1) Then
                            strResult.Append("~")
                        Else
                            strResult.Append("<BR>")
                            strResult.Append(vbCrLf)
                        End If
                    Next
                End While

                oReader.Close()
            End Using
        Finally
            ClsDatabase.ConnectionClose()
        End Try

        FillListView(strResult.ToString)

        Me.lvwMain.BeginUpdate()
        ' HeaderSize fits each column to the wider of its header and its contents.
        Me.lvwMain.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        Me.lvwMain.EndUpdate()

    End Sub

    ''' <summary>
    ''' Returns True when every item's field at Index passes IsNumeric after spaces, commas, "$" and
    ''' "%" are removed. For example "$1,200 %" becomes "1200". Items without that field are
    ''' skipped, so an empty list returns True.
    ''' </summary>
    Private Function IsAllNumeric(ByVal Index As Integer) As Boolean

        Dim strValue As String
        Dim result As Boolean = True

        For Each Item As ListViewItem In Me.lvwMain.Items
            If Index < Item.SubItems.Count Then
                strValue = Item.SubItems.Item(Index).Text

                strValue = strValue.Replace(" ", String.Empty).Replace(",", String.Empty).Replace("$", String.Empty).Replace("%", String.Empty)

                If IsNumeric(strValue) = False Then
                    result = False
                    Exit For
                End If
            End If
        Next

        Return result

    End Function

    Public Property UpdateSource() As String
        Get
            Return Me._UpdateSource
        End Get
        Set(ByVal value As String)
            Me._UpdateSource = value
        End Set
    End Property

    ''' <summary>
    ''' The prefix test ignores case and leading or trailing spaces, so "  select id from t" takes
    ''' the query path. Any other text is used as a navigation target, and _UpdateSource must be set
    ''' first because ToUpper is called on it.
    ''' </summary>
    Sub UpdateList()
        If Me._UpdateSource.ToUpper.Trim.StartsWith("SELECT ") Then
            UpdateListByQuery()

        Else

            Me.webSource.Navigate(Me._UpdateSource)
            ' The fill reads webSource's document, so it comes after navigation and WaitForWeb.
            WaitForWeb()
            FillListViewFromWebSource()

            Me.lvwMain.BeginUpdate()
            Me.lvwMain.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
            Me.lvwMain.EndUpdate()
        End If

    End Sub

    Public Sub AddButton(ByVal Text As String, ByVal ToolTiptext As String, ByVal Icon As System.Drawing.Image, ByVal ClickHndlr As frmChild.ClickHandler, ByVal NeedsSelectedItem As Boolean)

        ' This overload never marks the button as an edit button.
        AddButton(Text, ToolTiptext, Icon, ClickHndlr, NeedsSelectedItem, False)

    End Sub

    Public Sub AddButton(ByVal Text As String, ByVal ToolTiptext As String, ByVal Icon As System.Drawing.Image, ByVal ClickHndlr As frmChild.ClickHandler, ByVal NeedsSelectedItem As Boolean, ByVal IsEditButton As Boolean)

        Dim oButton As ToolStripButton

        ' Relies on the base AddButton placing an SToolStripButtonTag in the Tag. The two flags
        ' set here are later read by UpdateButtonsEnabled and by the double-click handler.
        oButton = MyBase.AddButton(Text, ToolTiptext, Icon, ClickHndlr)

        CType(oButton.Tag, frmChild.SToolStripButtonTag).NeedsSelectedItem = NeedsSelectedItem
        CType(oButton.Tag, frmChild.SToolStripButtonTag).IsEditButton = IsEditButton

    End Sub

    Sub FillListViewFromWebSource()

        FillListViewFromWebSource(False)

    End Sub

    Sub FillListViewFromWebSource(ByVal Refresh As Boolean)

        ' With Refresh set, the page is reloaded before its text is read.
        If Refresh = True Then
            Me.webSource.Refresh()
        End If

        ' When the body has no text, the list keeps its previous contents.
        If Me.webSource.Document.Body.InnerText Is Nothing = False Then
            FillListView(Me.webSource.Document.Body.InnerText)
        End If

    End Sub

    ''' <summary>
    ''' Encodes text with source, converts those bytes to destination, then decodes them. Characters
    ''' that destination cannot represent come out as that encoding's fallback characters.
    ''' </summary>
    Private Function ConvertEncode(text As String, _
                                   source As Encoding, _
                                   destination As Encoding) As String

        Dim ascii As Encoding = Encoding.ASCII
        Dim unicode As Encoding = Encoding.Unicode

        Dim unicodeBytes As Byte() = source.GetBytes(text)

        Dim asciiBytes As Byte() = Encoding.Convert(source, _
                                                    destination, _
                                                    unicodeBytes)

        Dim asciiChars(destination.GetCharCount(asciiBytes, _
                                                0, _
                                                asciiBytes.Length) - 1) As Char
        destination.GetChars(asciiBytes, 0, asciiBytes.Length, asciiChars, 0)
        Dim asciiString As New String(asciiChars)

        Return asciiString

    End Function

    ''' <summary>
    ''' Parses the row text into the list. For example,
    ''' "*~Name~Amount&lt;BR&gt;\n7~Ana~-5&lt;BR&gt;" gives the columns Name and Amount and one item
    ''' with Tag "7", text "Ana" and a red "-5"; the first header field is dropped.
    ''' </summary>
    Public Sub FillListView(ByVal Text As String)

        Dim strText As String()
        Dim strColumns As String()
        Dim strItem As String()
        Dim Index As Integer = 0
        Dim SubIndex As Integer
        Dim oItem As ListViewItem = Nothing
        Dim lngSelectId As Integer = Integer.MinValue

        Me.lvwMain.BeginUpdate()

        Text = UnescapeDiacritics(Text)

        ' Clearing drops the selection, so the selected id is saved first. Integer.MinValue means
        ' nothing was selected, or the selected id is not an Integer.
        If Not SelectedItem Is Nothing Then
            If Not Integer.TryParse(SelectedItem.Tag.ToString, lngSelectId) Then lngSelectId = Integer.MinValue
        End If

        lvwMain.Columns.Clear()
        lvwMain.Items.Clear()

        ' Query output ends each row with "<BR>\r\n", which becomes "\n\r\n". Splitting then
        ' leaves lines holding just "\r", which Trim empties and the blank-line check skips.
        strText = Text.Replace("<BR>", vbLf).Split(vbLf)

        For I = 0 To strText.Length - 1
            strText(I) = strText(I).Trim
        Next

        strColumns = strText(0).Split("~")
        Index = 0

        ' Sized to one slot per header field after the first; a header with a single field gives
        ' no columns.
        Dim arNewColumns(strColumns.Length - 2) As ColumnHeader
        For Each sColumn In strColumns
            If Index <> 0 Then
                arNewColumns(Index - 1) = New ColumnHeader
                arNewColumns(Index - 1).Text = sColumn
            End If
            Index += 1
        Next
        lvwMain.Columns.AddRange(arNewColumns)

        Index = 0
        ' Only non-blank lines advance Index, so the filled slots come first and any unused slots
        ' sit at the end as Nothing.
        Dim arNewItems(strText.Length - 2) As ListViewItem

        For Each sLine In strText

            If sLine.Trim <> String.Empty Then

                If Index <> 0 Then
                    strColumns = sLine.Split("~")
                    arNewItems(Index - 1) = New ListViewItem

                    SubIndex = 0
                    For Each sColumn In strColumns
                        ' Field 0 becomes the Tag id. UseItemStyleForSubItems is turned off so
                        ' that individual subitems can be colored red.
                        If SubIndex = 0 Then
                            arNewItems(Index - 1).Text = String.Empty
                            arNewItems(Index - 1).Tag = sColumn
                            arNewItems(Index - 1).UseItemStyleForSubItems = False
                        Else

                            If SubIndex = 1 Then
                                arNewItems(Index - 1).Text = sColumn
                            Else
                                If SubIndex > 1 Then
                                    arNewItems(Index - 1).SubItems.Add(sColumn)
                                    ' Only fields 2 and later are checked, so the item text in
                                    ' field 1 is never colored. SubItems(SubIndex - 1) is the
                                    ' subitem just added; "-$3" becomes "-3" and turns red.
                                    If IsNumeric(sColumn.Replace("$", String.Empty).Replace("%", String.Empty)) Then
                                        If (Double.Parse(sColumn.Replace("$", String.Empty).Replace("%", String.Empty)) < 0) Then
                                            arNewItems(Index - 1).SubItems(SubIndex - 1).ForeColor = Color.Red
                                        End If
                                    End If
                                End If
                            End If

                        End If

                        SubIndex += 1
                    Next
                End If

                Index += 1

            End If
        Next

        ' Cuts the array at the first empty slot; when no data rows exist, ReDim to -1 leaves an
        ' empty array.
        For Index = 0 To arNewItems.Length - 1
            If arNewItems(Index) Is Nothing Then
                ReDim Preserve arNewItems(Index - 1)
                Exit For
            End If
        Next

        lvwMain.Items.AddRange(arNewItems)

        ' A Tag that does not parse as an Integer throws, and the empty Catch then ends the
        ' restore with nothing selected.
        Try
            For Each oItem In lvwMain.Items
                If Integer.Parse(oItem.Tag.ToString) = lngSelectId Then
                    oItem.Selected = True
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try

        Me.AlignColumns()

        ' Runs after the items are replaced so that button state matches the restored selection.
        UpdateButtonsEnabled()

        Me.lvwMain.EndUpdate()
    End Sub

    Public Sub UpdateButtonsEnabled()

        ' Only buttons flagged NeedsSelectedItem change; every other button keeps its current
        ' Enabled state.
        For I = 0 To Me.tlsRightButtons.Items.Count - 1
            If Me.tlsRightButtons.Items.Item(I).Tag IsNot Nothing Then
                If CType(Me.tlsRightButtons.Items.Item(I).Tag, frmChild.SToolStripButtonTag).NeedsSelectedItem = True Then
                    Me.tlsRightButtons.Items.Item(I).Enabled = Me.lvwMain.SelectedItems.Count <> 0
                End If
            End If
        Next

    End Sub
#End Region


    Private Sub lvwMain_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwMain.ColumnClick
        ' Clicking the sorted column again reverses the order, while a new column starts
        ' ascending.
        If (e.Column = Me.ColumnSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (Me.ColumnSorter.Order = SortOrder.Ascending) Then
                Me.ColumnSorter.Order = SortOrder.Descending
            Else
                Me.ColumnSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            Me.ColumnSorter.SortColumn = e.Column
            Me.ColumnSorter.Order = SortOrder.Ascending
        End If

        ' Recomputed on each click because the column's contents may have changed since the last
        ' fill.
        Me.ColumnSorter.IsNumericCompare = IsAllNumeric(e.Column)

        ' Perform the sort with these new sort options.
        Me.lvwMain.Sort()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.ColumnSorter = New ClsListViewColumnSorter
        lvwMain.ListViewItemSorter = Me.ColumnSorter
        AttachWebBrowser(Me.webSource)

    End Sub

    Private Sub lvwMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwMain.SelectedIndexChanged
        ' Button state is updated before the event is raised, so handlers see current Enabled
        ' values.
        UpdateButtonsEnabled()

        RaiseEvent SelectedIndexChanged()

    End Sub

    Private Sub webSource_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webSource.DocumentCompleted
        ' Together with the Navigating handler, this brackets each webSource load:
        ' EnableAll(False) when navigation starts and EnableAll(True) when it completes.
        ModCommon.EnableAll(True)
    End Sub

    Private Sub webSource_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles webSource.Navigating
        ModCommon.EnableAll(False)
    End Sub

End Class
