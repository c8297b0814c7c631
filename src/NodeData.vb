Option Strict On
Option Explicit On

Imports System.Data

''' <summary>
''' One item of a section: a row of the project's Node table, the counterpart of GroupData.
''' </summary>
Public Class NodeData
    ''' <summary>
    ''' The project whose NodeDataTable holds this node's row; both constructors set it.
    ''' </summary>
    Private _ProjectData As ProjectData
    ''' <summary>
    ''' Every property reads and writes this row directly, so a change lands in NodeDataTable at
    ''' once. After the second constructor it is Nothing when Rows.Find matches no key, and then any
    ''' property access throws NullReferenceException.
    ''' </summary>
    Private _NodeRow As DataRow

    ''' <summary>
    ''' Unlike Index, Key, Caption and Content, this getter and those of GroupId, Level and ParentId
    ''' have no DBNull check, so a DBNull in the column makes CInt throw InvalidCastException.
    ''' </summary>
    Public Property NodeId As Integer
        Get
            Return CInt(_NodeRow("NodeId"))
        End Get
        Set(value As Integer)
            _NodeRow("NodeId") = value
        End Set
    End Property

    Public Property GroupId As Integer
        Get
            Return CInt(_NodeRow("GroupId"))
        End Get
        Set(value As Integer)
            _NodeRow("GroupId") = value
        End Set
    End Property

    Public Property Level As Integer
        Get
            Return CInt(_NodeRow("Level"))
        End Get
        Set(value As Integer)
            _NodeRow("Level") = value
        End Set
    End Property

    Public Property Index As Integer
        Get
            ' An unset position reads as -1, so callers can tell it apart from a real index 0.
            If _NodeRow("Index") Is DBNull.Value Then
                Return -1
            End If
            Return CInt(_NodeRow("Index"))
        End Get
        Set(value As Integer)
            _NodeRow("Index") = value
        End Set
    End Property

    Public Property ParentId As Integer
        Get
            Return CInt(_NodeRow("ParentId"))
        End Get
        Set(value As Integer)
            _NodeRow("ParentId") = value
        End Set
    End Property

    Public Property Key As String
        Get
            ' DBNull reads as String.Empty, so the getter never hands back DBNull. Caption does
            ' the same.
            If _NodeRow("Key") Is DBNull.Value Then
                Return String.Empty
            End If
            Return CStr(_NodeRow("Key"))
        End Get
        Set(value As String)
            _NodeRow("Key") = value
        End Set
    End Property

    Public Property Caption As String
        Get
            If _NodeRow("Caption") Is DBNull.Value Then
                Return String.Empty
            End If
            Return CStr(_NodeRow("Caption"))
        End Get
        Set(value As String)
            _NodeRow("Caption") = value
        End Set
    End Property

    ''' <summary>
    ''' The item's text as RTF; an item that was never edited holds an empty string.
    ''' </summary>
    Public Property Content As String
        Get
            If _NodeRow("Content") Is DBNull.Value Then
                Return String.Empty
            End If
            Return CStr(_NodeRow("Content"))
        End Get
        Set(value As String)
            _NodeRow("Content") = value
        End Set
    End Property

    Public Sub New(ByRef projectData As ProjectData)
        Try
            _ProjectData = projectData
            ' NewRow only builds a row with the table's schema. The Add on the next line puts it
            ' in the table, in the Added state, before any property is set.
            _NodeRow = _ProjectData.NodeDataTable.NewRow()
            _ProjectData.NodeDataTable.Rows.Add(_NodeRow)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub New(ByRef projectData As ProjectData, ByVal nodeId As Integer)
        Try
            _ProjectData = projectData
            ' Find searches the table's primary key and returns Nothing when no row has that
            ' value.
            _NodeRow = _ProjectData.NodeDataTable.Rows.Find(nodeId)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub Delete()
        Try
            ' On a row still in the Added state, Delete removes it from the table outright and
            ' leaves it Detached. On an Unchanged or Modified row it only marks the row Deleted.
            _NodeRow.Delete()
            ' Only a row marked Deleted needs AcceptChanges to leave the Rows collection now.
            ' Without it, the row would stay in the table until the whole table accepted its
            ' changes.
            If _NodeRow.RowState = DataRowState.Deleted Then
                _NodeRow.AcceptChanges()
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class
