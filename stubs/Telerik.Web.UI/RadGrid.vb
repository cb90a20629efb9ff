' Stand-in for Telerik.Web.UI's RadGrid, written from the page's calls: it asks for its data through
' NeedDataSource, binds the DataTable it is given into its template columns, sorts, pages, keeps each
' row's data keys, and shows a nested view under each expanded row. Postbacks are full-page postbacks.
Namespace Telerik.Web.UI

    Public Class RadGrid
        Inherits WebControl
        Implements INamingContainer

        Private itemTable As Table
        Private nestedViewKeys As Hashtable

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
            MasterTableView = New GridTableView(Me)
        End Sub

        Public ReadOnly Property MasterTableView As GridTableView
        ''' <summary>
        ''' In this stub GroupingSettings, ClientSettings, FilterMenu, AutoGenerateColumns,
        ''' ShowStatusBar and EnableLinqExpressions, like the columns' filter settings, are only
        ''' stored. No filter row, status bar, column reordering, resizing or row selection is
        ''' drawn, whereas Telerik's RadGrid renders all of these from them.
        ''' </summary>
        Public ReadOnly Property GroupingSettings As New GridGroupingSettings()
        Public ReadOnly Property ClientSettings As New GridClientSettings()
        Public ReadOnly Property FilterMenu As New GridFilterMenu()
        Public Property Skin As String
        Public Property AllowSorting As Boolean
        Public Property AutoGenerateColumns As Boolean
        Public Property ShowStatusBar As Boolean
        Public Property EnableLinqExpressions As Boolean
        Public Property DataSource As Object

        Public Event NeedDataSource(source As Object, e As GridNeedDataSourceEventArgs)
        Public Event ItemDataBound(sender As Object, e As GridItemEventArgs)

        Public Property AllowPaging As Boolean
            Get
                Return CBool(If(ViewState("AllowPaging"), False))
            End Get
            Set(value As Boolean)
                ViewState("AllowPaging") = value
            End Set
        End Property

        Public Property PageSize As Integer
            Get
                Return CInt(If(ViewState("PageSize"), 10))
            End Get
            Set(value As Integer)
                ViewState("PageSize") = value
            End Set
        End Property

        Public Property CurrentPageIndex As Integer
            Get
                Return CInt(If(ViewState("CurrentPageIndex"), 0))
            End Get
            Set(value As Integer)
                ViewState("CurrentPageIndex") = value
            End Set
        End Property

        Private Property SortExpression As String
            Get
                Return If(CStr(ViewState("SortExpression")), "")
            End Get
            Set(value As String)
                ViewState("SortExpression") = value
            End Set
        End Property

        Private Property SortDescending As Boolean
            Get
                Return CBool(If(ViewState("SortDescending"), False))
            End Get
            Set(value As Boolean)
                ViewState("SortDescending") = value
            End Set
        End Property

        ' The item indexes of the expanded rows on the current page.
        Private ReadOnly Property Expanded As ArrayList
            Get
                If ViewState("Expanded") Is Nothing Then ViewState("Expanded") = New ArrayList()
                Return DirectCast(ViewState("Expanded"), ArrayList)
            End Get
        End Property

        Friend ReadOnly Property Items As IEnumerable(Of GridItem)
            Get
                If itemTable Is Nothing Then Return New GridItem() {}
                Return itemTable.Rows.OfType(Of GridItem)()
            End Get
        End Property

        Public Sub Rebind()
            RaiseEvent NeedDataSource(Me, New GridNeedDataSourceEventArgs())
            ' This stub binds only a DataTable, and a DataSource of another type fails the cast;
            ' Telerik's RadGrid also takes DataSets, lists and other enumerables.
            Dim view As New DataView(DirectCast(DataSource, DataTable))
            If SortExpression <> "" Then view.Sort = SortExpression & If(SortDescending, " DESC", " ASC")
            Dim first = 0, count = view.Count, pageCount = 1
            If AllowPaging Then
                pageCount = Math.Max(1, CInt(Math.Ceiling(view.Count / PageSize)))
                CurrentPageIndex = Math.Min(CurrentPageIndex, pageCount - 1)
                first = CurrentPageIndex * PageSize
                count = Math.Min(PageSize, view.Count - first)
            End If
            ViewState("PageCount") = pageCount
            MasterTableView.DataKeyValues = New ArrayList()
            ViewState("DataKeys") = MasterTableView.DataKeyValues
            CreateItems(Enumerable.Range(first, count).Select(Function(index) view(index)).ToList())
        End Sub

        ' On a postback the rows are made again from view state, before their controls' own view state
        ' is loaded and before postback events are raised.
        Protected Overrides Sub LoadViewState(savedState As Object)
            MyBase.LoadViewState(savedState)
            If ViewState("DataKeys") IsNot Nothing Then
                MasterTableView.DataKeyValues = DirectCast(ViewState("DataKeys"), ArrayList)
                CreateItems(Enumerable.Repeat(Of DataRowView)(Nothing, MasterTableView.DataKeyValues.Count).ToList())
            End If
        End Sub

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            Dim dataSourceID = MasterTableView.NestedViewSettings.DataSourceID
            If dataSourceID <> "" Then AddHandler DirectCast(NamingContainer.FindControl(dataSourceID), SqlDataSource).Selecting, AddressOf SelectingNestedView
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            If ViewState("DataKeys") Is Nothing Then Rebind()
            MyBase.OnPreRender(e)
        End Sub

        ' Makes the header, a data item (and its nested view) for each row, and the pager. Rows are
        ' Nothing when the items are made again from view state, and then nothing is bound.
        Private Sub CreateItems(rows As List(Of DataRowView))
            Controls.Clear()
            itemTable = New Table() With {.CellSpacing = 0, .CssClass = "rgMasterTable"}
            Controls.Add(itemTable)
            Dim columns = MasterTableView.Columns.Where(Function(column) column.Visible).ToList()
            Dim hierarchy = MasterTableView.NestedViewTemplate IsNot Nothing

            Dim header As New TableHeaderRow()
            itemTable.Rows.Add(header)
            If hierarchy Then header.Cells.Add(New TableHeaderCell())
            For Each column In columns
                Dim cell As New TableHeaderCell()
                header.Cells.Add(cell)
                cell.ApplyStyle(column.HeaderStyle)
                If AllowSorting AndAlso column.SortExpression <> "" Then
                    cell.Controls.Add(New LinkButton() With {.ID = "Sort" & column.UniqueName, .Text = column.HeaderText, .CommandName = "Sort", .CommandArgument = column.SortExpression, .CausesValidation = False})
                Else
                    cell.Text = column.HeaderText
                End If
            Next

            For index = 0 To rows.Count - 1
                Dim row = rows(index)
                Dim item As New GridDataItem(MasterTableView, index, row) With {.ID = "Item" & index}
                itemTable.Rows.Add(item)
                If hierarchy Then
                    item.AddCell("ExpandColumn", New TableCell())
                    item("ExpandColumn").Controls.Add(New LinkButton() With {.ID = "Expand", .Text = If(Expanded.Contains(index), "-", "+"), .CommandName = "ExpandCollapse", .CommandArgument = CStr(index), .CausesValidation = False})
                End If
                For Each column In columns
                    item.AddCell(column.UniqueName, New TableCell())
                    item(column.UniqueName).ApplyStyle(column.ItemStyle)
                    column.ItemTemplate.InstantiateIn(item(column.UniqueName))
                Next
                If row IsNot Nothing Then
                    Dim keys As New Hashtable()
                    For Each name In If(MasterTableView.DataKeyNames, New String() {})
                        keys(name) = row(name)
                    Next
                    MasterTableView.DataKeyValues.Add(keys)
                    item.DataBind()
                    RaiseEvent ItemDataBound(Me, New GridItemEventArgs(item))
                End If

                If hierarchy Then
                    Dim nestedView As New GridNestedViewItem(MasterTableView, index, row, item) With {.ID = "NestedView" & index, .Visible = Expanded.Contains(index)}
                    itemTable.Rows.Add(nestedView)
                    nestedView.Cells.Add(New TableCell() With {.ColumnSpan = columns.Count + 1})
                    MasterTableView.NestedViewTemplate.InstantiateIn(nestedView.Cells(0))
                    If row IsNot Nothing Then
                        nestedViewKeys = New Hashtable()
                        For Each relation In MasterTableView.NestedViewSettings.ParentTableRelation
                            nestedViewKeys(relation.DetailKeyField) = row(relation.MasterKeyField)
                        Next
                        nestedView.DataBind()
                        nestedViewKeys = Nothing
                        RaiseEvent ItemDataBound(Me, New GridItemEventArgs(nestedView))
                    End If
                End If
            Next

            If AllowPaging Then
                Dim pager As New TableFooterRow() With {.CssClass = "rgPager"}
                itemTable.Rows.Add(pager)
                Dim cell As New TableCell() With {.ColumnSpan = columns.Count + If(hierarchy, 1, 0)}
                pager.Cells.Add(cell)
                Dim pageCount = CInt(ViewState("PageCount"))
                If CurrentPageIndex > 0 Then cell.Controls.Add(New LinkButton() With {.ID = "PrevPage", .Text = "&lt; Prev", .CommandName = "Page", .CommandArgument = "Prev", .CausesValidation = False})
                cell.Controls.Add(New LiteralControl(" Page " & (CurrentPageIndex + 1) & " of " & pageCount & " "))
                If CurrentPageIndex < pageCount - 1 Then cell.Controls.Add(New LinkButton() With {.ID = "NextPage", .Text = "Next &gt;", .CommandName = "Page", .CommandArgument = "Next", .CausesValidation = False})
            End If
        End Sub

        ' While a nested view binds, its data source's select parameters take the parent row's key
        ' values. They are set on the select command, not on the data source's parameters, whose change
        ' would make the nested views bound before bind again with this row's values.
        Private Sub SelectingNestedView(sender As Object, e As SqlDataSourceSelectingEventArgs)
            If nestedViewKeys Is Nothing Then Return
            For Each parameter As Common.DbParameter In e.Command.Parameters
                Dim name = parameter.ParameterName.TrimStart("@"c)
                If nestedViewKeys.ContainsKey(name) Then parameter.Value = nestedViewKeys(name)
            Next
        End Sub

        Protected Overrides Function OnBubbleEvent(source As Object, args As EventArgs) As Boolean
            Dim command = TryCast(args, CommandEventArgs)
            If command Is Nothing Then Return False
            Select Case command.CommandName
                Case "Sort"
                    ' In this stub, clicks on the sorted column only alternate between ascending
                    ' and descending. With Telerik's default, a third click returns the grid to
                    ' its unsorted order.
                    SortDescending = SortExpression = CStr(command.CommandArgument) AndAlso Not SortDescending
                    SortExpression = CStr(command.CommandArgument)
                    Expanded.Clear()
                    Rebind()
                Case "Page"
                    CurrentPageIndex += If(CStr(command.CommandArgument) = "Next", 1, -1)
                    Expanded.Clear()
                    Rebind()
                Case "ExpandCollapse"
                    Dim index = CInt(command.CommandArgument)
                    Dim nestedView = DirectCast(FindControl("NestedView" & index), GridNestedViewItem)
                    nestedView.Visible = Not nestedView.Visible
                    If nestedView.Visible Then Expanded.Add(index) Else Expanded.Remove(index)
                    DirectCast(source, LinkButton).Text = If(nestedView.Visible, "-", "+")
                Case Else
                    Return False
            End Select
            Return True
        End Function

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadGrid RadGrid_" & Skin)
            MyBase.AddAttributesToRender(writer)
        End Sub
    End Class

    Public Class GridTableView
        Friend Sub New(ownerGrid As RadGrid)
            Me.OwnerGrid = ownerGrid
        End Sub

        Friend ReadOnly Property OwnerGrid As RadGrid

        Public ReadOnly Property Columns As New GridColumnCollection()
        Public Property NestedViewTemplate As ITemplate
        Public ReadOnly Property NestedViewSettings As New GridNestedViewSettings()
        Public ReadOnly Property PagerStyle As New GridPagerStyle()
        Public Property HierarchyLoadMode As GridChildLoadMode
        Public Property DataKeyNames As String()
        Public Property ClientDataKeyNames As String()

        ' A Hashtable of each row's data key values, by the row's index on the current page.
        Public Property DataKeyValues As ArrayList

        ''' <summary>
        ''' GetItems takes one item type here, where Telerik's takes several. The header and pager
        ''' rows are not GridItems in this stub, so it only ever returns data and nested view items.
        ''' </summary>
        Public Function GetItems(itemType As GridItemType) As GridItem()
            Return OwnerGrid.Items.Where(Function(item) item.ItemType = itemType).ToArray()
        End Function
    End Class

    Public Class GridItem
        Inherits TableRow
        Implements INamingContainer, IDataItemContainer

        Public Sub New(ownerTableView As GridTableView, itemIndex As Integer, dataItem As Object, itemType As GridItemType)
            Me.OwnerTableView = ownerTableView
            Me.ItemIndex = itemIndex
            Me.DataItem = dataItem
            Me.ItemType = itemType
        End Sub

        Public ReadOnly Property OwnerTableView As GridTableView
        Public ReadOnly Property ItemIndex As Integer
        Public ReadOnly Property DataItem As Object Implements IDataItemContainer.DataItem
        Public ReadOnly Property ItemType As GridItemType

        Private ReadOnly Property DataItemIndex As Integer Implements IDataItemContainer.DataItemIndex
            Get
                Return ItemIndex
            End Get
        End Property

        Private ReadOnly Property DisplayIndex As Integer Implements IDataItemContainer.DisplayIndex
            Get
                Return ItemIndex
            End Get
        End Property
    End Class

    Public Class GridDataItem
        Inherits GridItem

        Private ReadOnly cellsByColumn As New Dictionary(Of String, TableCell)

        Public Sub New(ownerTableView As GridTableView, itemIndex As Integer, dataItem As Object)
            MyBase.New(ownerTableView, itemIndex, dataItem, If(itemIndex Mod 2 = 0, GridItemType.Item, GridItemType.AlternatingItem))
            CssClass = If(itemIndex Mod 2 = 0, "rgRow", "rgAltRow")
        End Sub

        Default Public ReadOnly Property Item(columnUniqueName As String) As TableCell
            Get
                Return cellsByColumn(columnUniqueName)
            End Get
        End Property

        Friend Sub AddCell(columnUniqueName As String, cell As TableCell)
            Cells.Add(cell)
            cellsByColumn(columnUniqueName) = cell
        End Sub
    End Class

    Public Class GridNestedViewItem
        Inherits GridItem

        Public Sub New(ownerTableView As GridTableView, itemIndex As Integer, dataItem As Object, parentItem As GridDataItem)
            MyBase.New(ownerTableView, itemIndex, dataItem, GridItemType.NestedView)
            Me.ParentItem = parentItem
        End Sub

        Public ReadOnly Property ParentItem As GridDataItem
    End Class

    Public Enum GridItemType
        Item
        AlternatingItem
        NestedView
    End Enum

    Public Class GridTemplateColumn
        Public Property ItemTemplate As ITemplate
        Public Property DataField As String
        Public Property UniqueName As String
        Public Property SortExpression As String = ""
        Public Property HeaderText As String
        Public Property DataType As Type
        Public Property Visible As Boolean = True
        Public Property AllowFiltering As Boolean = True
        Public Property AutoPostBackOnFilter As Boolean
        Public Property CurrentFilterFunction As GridKnownFunction
        Public ReadOnly Property ItemStyle As New TableItemStyle()
        Public ReadOnly Property HeaderStyle As New TableItemStyle()
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridTemplateColumn)
    End Class

    Public Enum GridKnownFunction
        Contains
    End Enum

    Public Class GridNestedViewSettings
        Public Property DataSourceID As String
        Public ReadOnly Property ParentTableRelation As New GridTableViewRelation()
    End Class

    Public Class GridTableViewRelation
        Inherits List(Of GridRelationFields)
    End Class

    Public Class GridRelationFields
        Public Property DetailKeyField As String
        Public Property MasterKeyField As String
    End Class

    Public Class GridPagerStyle
        Public Property Mode As GridPagerMode
    End Class

    Public Enum GridPagerMode
        NextPrev
    End Enum

    Public Enum GridChildLoadMode
        ServerBind
    End Enum

    Public Class GridGroupingSettings
        Public Property CaseSensitive As Boolean = True
    End Class

    Public Class GridClientSettings
        Public Enum GridColumnsReorderMethod
            Reorder
        End Enum

        Public Property AllowColumnsReorder As Boolean
        Public Property ReorderColumnsOnClient As Boolean
        Public Property ColumnsReorderMethod As GridColumnsReorderMethod
        Public Property EnableRowHoverStyle As Boolean
        Public ReadOnly Property Selecting As New GridSelecting()
        Public ReadOnly Property Resizing As New GridResizing()
    End Class

    Public Class GridSelecting
        Public Property AllowRowSelect As Boolean
    End Class

    Public Class GridResizing
        Public Property AllowColumnResize As Boolean
        Public Property AllowResizeToFit As Boolean
        Public Property AllowRowResize As Boolean
        Public Property ClipCellContentOnResize As Boolean
        Public Property EnableRealTimeResize As Boolean
        Public Property ResizeGridOnColumnResize As Boolean
    End Class

    Public Class GridFilterMenu
        Public Property Skin As String
        Public Property EnableTheming As Boolean
        Public ReadOnly Property CollapseAnimation As New AnimationSettings()
    End Class

    Public Class GridNeedDataSourceEventArgs
        Inherits EventArgs
    End Class

    Public Class GridItemEventArgs
        Inherits EventArgs

        Public Sub New(item As GridItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As GridItem
    End Class

End Namespace
