' Wraps one row of the project's group table and reads and writes its columns through typed
' properties, returning -1 or an empty string where a column holds DBNull. A constructor either
' adds a fresh row to the table or looks up an existing row by a positive id. Edits stay pending
' until Save accepts them locally. Copy builds and saves a second row with the same project,
' index, text and description. Nodes collects the current node rows that share this GroupId, wraps
' each one and sorts them by Index.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Data
Imports System.Diagnostics.CodeAnalysis

Public Class GroupData
    Private _ProjectData As ProjectData
    Private _GroupRow As DataRow

    Public Property GroupId As Integer
        Get
            Return CInt(_GroupRow("GroupId"))
        End Get
        Set(value As Integer)
            _GroupRow("GroupId") = value
        End Set
    End Property

    Public Property ProjectId As Integer
        Get
            Return CInt(_GroupRow("ProjectId"))
        End Get
        Set(value As Integer)
            _GroupRow("ProjectId") = value
        End Set
    End Property

    Public Property Index As Integer
        Get
            ' An unset index reads as -1, so callers can tell it apart from a real index of 0.
            If _GroupRow("Index") Is DBNull.Value Then
                Return -1
            End If
            Return CInt(_GroupRow("Index"))
        End Get
        Set(value As Integer)
            _GroupRow("Index") = value
        End Set
    End Property

    Public Property Text As String
        Get
            If _GroupRow("Text") Is DBNull.Value Then
                Return String.Empty
            End If
            Return CStr(_GroupRow("Text"))
        End Get
        Set(value As String)
            _GroupRow("Text") = value
        End Set
    End Property

    Public Property Description As String
        Get
            If _GroupRow("Description") Is DBNull.Value Then
                Return String.Empty
            End If
            Return CStr(_GroupRow("Description"))
        End Get
        Set(value As String)
            _GroupRow("Description") = value
        End Set
    End Property

    Public ReadOnly Property ProjectDataSet() As DataSet
        Get
            Return _ProjectData.ProjectDataSet
        End Get
    End Property

    Public ReadOnly Property HasChanges() As Boolean
        Get
            ' Every state except Unchanged counts as a change, including Added, Modified and
            ' Deleted.
            If (_GroupRow.RowState = DataRowState.Unchanged) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new list, so adding or removing items in it does not change which nodes
    ''' belong to the group.
    ''' </summary>
    <SuppressMessage("Microsoft.Design", "CA1002:DoNotExposeGenericLists")> Public ReadOnly Property Nodes As List(Of NodeData)
        Get
            Return GetNodes()
        End Get
    End Property

    Public Sub New(ByRef projectData As ProjectData)
        Try
            _ProjectData = projectData
            ' The row joins the table at once and stays in the Added state until Save.
            _GroupRow = _ProjectData.GroupDataTable.NewRow()
            _ProjectData.GroupDataTable.Rows.Add(_GroupRow)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub New(ByRef projectData As ProjectData, ByVal groupId As Integer)
        Try
            _ProjectData = projectData
            If (groupId > 0) Then
                ' Find searches on the table's primary key and gives Nothing when no row has this
                ' id.
                _GroupRow = _ProjectData.GroupDataTable.Rows.Find(groupId)
            Else
                ' A zero or negative id creates a new row, the same as the single-argument
                ' constructor.
                _GroupRow = _ProjectData.GroupDataTable.NewRow()
                _ProjectData.GroupDataTable.Rows.Add(_GroupRow)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub Save()
        Try
            If (HasChanges) Then
                ' AcceptChanges commits the row's current values inside the DataSet and marks it
                ' Unchanged; no database is written here.
                _GroupRow.AcceptChanges()
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function Copy() As GroupData
        Try
            ' GroupId is not copied, so the new row keeps whatever GroupId the table gives a new
            ' row.
            Dim groupData As New GroupData(_ProjectData)
            groupData.ProjectId = ProjectId
            groupData.Index = Index
            groupData.Text = Text
            groupData.Description = Description
            groupData.Save()
            Return groupData
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Sub Delete()
        Try
            _GroupRow.Delete()
            ' Accepting right after Delete removes the row from the table at once; a row added
            ' since the last accept has left it already.
            If _GroupRow.RowState = DataRowState.Deleted Then
                _GroupRow.AcceptChanges()
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    <SuppressMessage("Microsoft.Design", "CA1002:DoNotExposeGenericLists")> Private Function GetNodes() As List(Of NodeData)
        Try
            Dim nodes As New List(Of NodeData)
            ' The filter is built by concatenation: GroupId 7 gives "GroupId = 7". CurrentRows
            ' leaves out rows that are marked deleted.
            Dim dataView As New DataView(_ProjectData.NodeDataTable, "GroupId = " & GroupId & "", "", DataViewRowState.CurrentRows)
            Dim node As NodeData
            For Each dataRowView As DataRowView In dataView
                node = New NodeData(_ProjectData, CInt(dataRowView("NodeId")))
                nodes.Add(node)
            Next
            ' List.Sort is not stable, so nodes that share an Index can come back in any order.
            nodes.Sort(AddressOf CompareByIndex)
            Return nodes
        Catch ex As Exception
            Throw
        End Try
    End Function

    Private Shared Function CompareByIndex(ByVal node1 As NodeData, ByVal node2 As NodeData) As Integer
        Try
            ' Ascending order, so a node with index 2 sorts before one with index 5.
            Return node1.Index.CompareTo(node2.Index)
        Catch ex As Exception
            Throw
        End Try
    End Function
End Class
