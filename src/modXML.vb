' Moves tabular data between an XML file and a ListView through a DataSet. XMLToListView reads the
' first table, turning each row into an item whose text is column 0 and whose subitems are the
' remaining columns. ListViewToXML builds a table whose columns are the ListView header texts and
' writes the items back. Both log exceptions through the error module and return False instead of
' raising.
Option Explicit On
Option Strict On

Module modXML
    Private msModuleName As String = "modXML"

    Public Function XMLToListView(ByVal MyList As ListView, ByVal XmlFile As String, Optional ByVal bShowReported As Boolean = True) As Boolean
        XMLToListView = False
        Dim MyDataSet As New DataSet
        Try
            MyDataSet.ReadXml(XmlFile)

            ' The list is cleared only when the file has at least one row, so an empty table
            ' leaves the current items in place; a file with no table makes Tables(0) throw, which
            ' is logged.
            If MyDataSet.Tables(0).Rows.Count > 0 Then
                Dim I As Short ' row
                Dim iCol As Short ' columns
                MyList.Items.Clear()
                For I = 0 To CShort(MyDataSet.Tables(0).Rows.Count - 1)
                    ' Rows with an empty first column are skipped; when bShowReported is False, a
                    ' row is also kept only if its column 11 holds the text 0. The result becomes
                    ' True only once a subitem is added, so a single-column table returns False.
                    If MyDataSet.Tables(0).Rows(I)(0).ToString <> "" Then
                        If bShowReported Then
                            Dim MyItem As New ListViewItem
                            MyItem.Text = MyDataSet.Tables(0).Rows(I)(0).ToString
                            For iCol = 1 To CShort(MyDataSet.Tables(0).Columns.Count - 1)
                                MyItem.SubItems.Add(MyDataSet.Tables(0).Rows(I)(iCol).ToString)
                                XMLToListView = True
                            Next iCol
                            MyList.Items.Add(MyItem)
                        Else
                            If MyDataSet.Tables(0).Rows(I)(11).ToString = "0" Then
                                Dim MyItem As New ListViewItem
                                MyItem.Text = MyDataSet.Tables(0).Rows(I)(0).ToString
                                For iCol = 1 To CShort(MyDataSet.Tables(0).Columns.Count - 1)
                                    MyItem.SubItems.Add(MyDataSet.Tables(0).Rows(I)(iCol).ToString)
                                    XMLToListView = True
                                Next iCol
                                MyList.Items.Add(MyItem)
                            End If
                        End If
                    End If
                Next I
            End If
        Catch ex As Exception
            Call modError.WriteToErrorLog(msModuleName, "XMLToListView", ex.Message, Erl())
            XMLToListView = False
        Finally
            MyDataSet.Dispose()
            MyDataSet = Nothing
        End Try
    End Function

    Public Function ListViewToXML(ByVal MyList As ListView, ByVal XmlFile As String, ByVal sTableName As String) As Boolean
        ListViewToXML = False
        Dim MyDataSet As New DataSet
        Try
            Dim MyTable As DataTable
            MyTable = MyDataSet.Tables.Add(sTableName)
            Dim iRowCount As Integer = MyList.Items.Count - 1
            If iRowCount > 49 Then
                iRowCount = 49 ' only save first 50
            End If
            Dim iColCount As Integer = MyList.Columns.Count - 1
            Dim iCol As Integer
            For iCol = 0 To iColCount
                MyTable.Columns.Add(MyList.Columns(iCol).Text)
            Next iCol

            For I As Integer = 0 To iRowCount
                ' Items whose text is -1 are left out of the saved file but still count toward the
                ' first-50 limit.
                If MyList.Items(I).Text = "-1" Then
                    Continue For
                End If
                ' VB sizes the array by upper bound, giving SubItems.Count + 1 slots; the copy
                ' loop below stops one short of the upper bound, so exactly SubItems.Count values
                ' are written, SubItems(0) being the item text. An item with more subitems than
                ' header columns makes Item(iCol) throw and the call return False.
                Dim MyCell(MyList.Items(I).SubItems.Count) As String
                With MyList.Items(I)
                    For iCol = 0 To MyList.Items(I).SubItems.Count - 1
                        MyCell(iCol) = .SubItems(iCol).Text
                    Next iCol
                End With
                Dim MyRow As DataRow = MyTable.NewRow
                With MyRow
                    For iCol = MyCell.GetLowerBound(0) To MyCell.GetUpperBound(0) - 1
                        .Item(iCol) = MyCell(iCol)
                        ListViewToXML = True
                    Next
                End With
                MyTable.Rows.Add(MyRow)
            Next I
            MyDataSet.WriteXml(XmlFile)
        Catch ex As Exception
            Call modError.WriteToErrorLog(msModuleName, "ListViewToXML", ex.Message, Erl())
            ListViewToXML = False
        Finally
            MyDataSet.Dispose()
            MyDataSet = Nothing
        End Try
    End Function
End Module
