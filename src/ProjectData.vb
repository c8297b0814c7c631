' Holds a writing project in memory as a DataSet of three linked tables: one project row, its
' groups, and each group's nodes. Both constructors go through BuildNewProjectDataSet, which
' defines every column and relation first and then either reads rows from an XML file or seeds one
' default row per table. The scalar properties read and write the first project row, so that row
' must exist before they are used. SaveFile writes the rows and an inline schema to XML and
' records the path, and Groups wraps each group row in a GroupData sorted by Index.
Option Explicit On
Option Strict On

Public Class ProjectData
    Implements IDisposable

    Public Enum FileAction
        None = -1
        [New] = 0
        Template = 1
        Open = 2
        Save = 3
        SaveAs = 4
        Export = 5
    End Enum

    ''' <summary>
    ''' Out targets for Date.TryParse in the Created and Updated getters, overwritten on every get;
    ''' a failed parse leaves them at Date.MinValue.
    ''' </summary>
    Private _Created As New Date
    Private _Updated As New Date

    Private _ProjectDataTable As DataTable
    Private _GroupDataTable As DataTable
    Private _NodeDataTable As DataTable

    Private _ProjectDataSet As DataSet

    Private _FileName As String
    Private _FilePath As String

    ''' <summary>
    ''' Cleared by Clear and checked by Save; the HasChanges property ignores it and asks the
    ''' DataSet instead.
    ''' </summary>
    Private _HasChanges As Boolean

#Region " Constructors "

    Public Sub New()

        Try

            Me.BuildNewProjectDataSet()

        Catch ex As Exception

            Throw

        End Try


    End Sub

    ''' <summary>
    ''' Nothing throws ArgumentNullException and an empty string builds the default project. A path
    ''' to a missing file only shows a message box, so no DataSet or tables are created and the file
    ''' fields stay unset.
    ''' </summary>
    Public Sub New(ByVal filepath As String)

        Try

            If filepath IsNot Nothing Then

                If filepath.Length > 0 Then

                    If IO.File.Exists(filepath) = True Then

                        Me.BuildNewProjectDataSet(filepath)

                        Me._FilePath = filepath
                        ' Keeps the text after the last backslash, so "Docs\Story.xml" gives
                        ' "Story.xml"; with no backslash LastIndexOf returns -1 and the whole
                        ' string is kept.
                        Me._FileName = filepath.Substring(filepath.LastIndexOf("\") + 1)

                    Else

                        MessageBox.Show(("Could not find " _
                                + (filepath + ".")), "File Not Found", MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)

                    End If

                Else

                    Me.BuildNewProjectDataSet()

                End If

            Else

                Throw New ArgumentNullException("filepath")

            End If

        Catch ex As Exception

            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Private, so it runs only through an IDisposable reference; the tables are disposed only when
    ''' a DataSet was built.
    ''' </summary>
    Private Overloads Sub Dispose() Implements IDisposable.Dispose

        If Me._ProjectDataSet IsNot Nothing Then
            Me._ProjectDataSet.Dispose()
            Me._ProjectDataTable.Dispose()
            Me._GroupDataTable.Dispose()
            Me._NodeDataTable.Dispose()
        End If

    End Sub

#End Region

#Region " Create New Project Data DataSet "

    Private Sub BuildNewProjectDataSet()

        Me.BuildNewProjectDataSet("")

    End Sub

    ''' <summary>
    ''' Each table is added to the DataSet before the relations, because a DataRelation needs both
    ''' of its columns in the same DataSet. An empty path seeds default rows; any other path is read
    ''' as XML into the finished schema. Nothing as the path fails at the Length check.
    ''' </summary>
    Private Sub BuildNewProjectDataSet(ByVal filePath As String)

        Try

            Me._ProjectDataSet = New DataSet()

            ' Create the new tables that will contain the project information.
            Me._ProjectDataTable = New DataTable
            Me._GroupDataTable = New DataTable
            Me._NodeDataTable = New DataTable

            ' Set the table names.
            Me._ProjectDataTable.TableName = "WriterPadProject"

            ' Add the columns to the projects table.
            Me._ProjectDataTable.Columns.Add(New DataColumn("ProjectId", GetType(Int32)))
            Me._ProjectDataTable.Columns.Add(New DataColumn("Title"))
            Me._ProjectDataTable.Columns.Add(New DataColumn("Author"))
            Me._ProjectDataTable.Columns.Add(New DataColumn("Description"))
            Me._ProjectDataTable.Columns.Add(New DataColumn("Created"))
            Me._ProjectDataTable.Columns.Add(New DataColumn("Updated"))
            Me._ProjectDataTable.Columns.Add(New DataColumn("LastSelectedNodeId", GetType(Int32)))

            ' Make the ID column the primary key column.
            Me._ProjectDataTable.Columns("ProjectId").AutoIncrement = True
            Me._ProjectDataTable.Columns("ProjectId").Unique = True

            Dim projectPrimaryKeyColumns(0) As DataColumn
            projectPrimaryKeyColumns(0) = Me._ProjectDataTable.Columns("ProjectId")
            Me._ProjectDataTable.PrimaryKey = projectPrimaryKeyColumns

            Me._ProjectDataSet.Tables.Add(Me._ProjectDataTable)

            ' Add the columns to the group table.
            Me._GroupDataTable.TableName = "Group"
            Me._GroupDataTable.Columns.Add(New DataColumn("GroupId", GetType(Int32)))
            Me._GroupDataTable.Columns.Add(New DataColumn("ProjectId", GetType(Int32)))
            Me._GroupDataTable.Columns.Add(New DataColumn("Index", GetType(Int32)))
            Me._GroupDataTable.Columns.Add(New DataColumn("Text"))
            Me._GroupDataTable.Columns.Add(New DataColumn("Description"))

            ' Make the ID column the primary key column.
            Me._GroupDataTable.Columns("GroupId").AutoIncrement = True
            Me._GroupDataTable.Columns("GroupId").Unique = True

            Dim groupPrimaryKeyColumns(0) As DataColumn
            groupPrimaryKeyColumns(0) = Me._GroupDataTable.Columns("GroupId")
            Me._GroupDataTable.PrimaryKey = groupPrimaryKeyColumns

            Me._ProjectDataSet.Tables.Add(Me._GroupDataTable)

            ' Add the columns to the node table.
            Me._NodeDataTable.TableName = "Node"
            Me._NodeDataTable.Columns.Add(New DataColumn("NodeId", GetType(Int32)))
            Me._NodeDataTable.Columns.Add(New DataColumn("GroupId", GetType(Int32)))
            Me._NodeDataTable.Columns.Add(New DataColumn("Level", GetType(Int32)))
            Me._NodeDataTable.Columns.Add(New DataColumn("Index", GetType(Int32)))
            Me._NodeDataTable.Columns.Add(New DataColumn("ParentId", GetType(Int32)))
            Me._NodeDataTable.Columns.Add(New DataColumn("Key"))
            Me._NodeDataTable.Columns.Add(New DataColumn("Caption"))
            Me._NodeDataTable.Columns.Add(New DataColumn("Content"))

            ' Make the ID column the primary key column.
            Me._NodeDataTable.Columns("NodeId").AutoIncrement = True
            Me._NodeDataTable.Columns("NodeId").Unique = True

            Dim nodePrimaryKeyColumns(0) As DataColumn
            nodePrimaryKeyColumns(0) = Me._NodeDataTable.Columns("NodeId")
            Me._NodeDataTable.PrimaryKey = nodePrimaryKeyColumns

            Me._ProjectDataSet.Tables.Add(Me._NodeDataTable)

            ' Nested relations make WriteXml place each group's element inside its project's
            ' element and each node inside its group's.
            Dim projectGroupRelation As New DataRelation("relProjectGroup", Me._ProjectDataTable.Columns("ProjectId"), Me._GroupDataTable.Columns("ProjectId"))
            projectGroupRelation.Nested = True
            Me._ProjectDataSet.Relations.Add(projectGroupRelation)

            Dim groupNodeRelation As New DataRelation("relGroupNode", Me._GroupDataTable.Columns("GroupId"), Me._NodeDataTable.Columns("GroupId"))
            groupNodeRelation.Nested = True
            Me._ProjectDataSet.Relations.Add(groupNodeRelation)

            Me._ProjectDataSet.DataSetName = "WriterPadProjectData"

            Me._ProjectDataSet.AcceptChanges()

            If filePath.Length > 0 Then
                ' The tables above already hold the column types, so the file's inline schema is
                ' skipped: reading it would declare the same tables twice.
                Me._ProjectDataSet.ReadXml(filePath, XmlReadMode.IgnoreSchema)
            Else

                ' Each string splits on "|" into values in column order, and the Int32 columns
                ' convert the text. For example, "1|1|0|Section1|" gives GroupId 1, ProjectId 1,
                ' Index 0, Text "Section1" and an empty Description. The node string gives
                ' ParentId -1 and an empty Content, and the project string gives
                ' LastSelectedNodeId -1.
                Dim projectRowString As String = "1|Untitled Project|Unknown Author|Default project|" + Now.ToString + "|" + Now.ToString + "|-1"
                Dim groupRowString As String = "1|1|0|Section1|"
                Dim nodeRowString As String = "1|1|0|0|-1|Section1_Item1|Item1|"

                Me._ProjectDataTable.Rows.Add(projectRowString.Split("|"c))
                Me._GroupDataTable.Rows.Add(groupRowString.Split("|"c))
                Me._NodeDataTable.Rows.Add(nodeRowString.Split("|"c))

            End If

            ' Marks every loaded or seeded row Unchanged, so HasChanges is False right after
            ' construction.
            Me._ProjectDataSet.AcceptChanges()

        Catch ex As Exception

            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Commits pending row edits in memory only and writes nothing to disk; it does so only when
    ''' _HasChanges is True.
    ''' </summary>
    Sub Save()

        Try

            If Me._ProjectDataSet IsNot Nothing Then
                If Me._HasChanges = True Then
                    Me._ProjectDataSet.AcceptChanges()
                End If
            Else

            End If

        Catch ex As Exception

            Throw

        End Try

    End Sub

    Sub SaveFile()
        Me.SaveFile("")
    End Sub

    ''' <summary>
    ''' Nothing throws, and an empty path does nothing, which makes the parameterless overload a
    ''' no-op.
    ''' </summary>
    Sub SaveFile(ByVal filepath As String)

        Try

            If filepath IsNot Nothing Then

                If filepath.Length > 0 Then

                    If Me._ProjectDataSet.HasChanges = True Then
                        ' Accepting before the write leaves the DataSet reporting no changes once
                        ' the file is saved.
                        Me._ProjectDataSet.AcceptChanges()
                    End If

                    ' The inline schema written here is skipped by the constructor's read, which
                    ' relies on the tables it has already built.
                    Me._ProjectDataSet.WriteXml(filepath, XmlWriteMode.WriteSchema)

                    Me._FilePath = filepath
                    Me._FileName = filepath.Substring(filepath.LastIndexOf("\") + 1)

                End If
            Else
                Throw New ArgumentNullException("filepath")
            End If

        Catch ex As Exception

            Throw

        End Try

    End Sub

    ''' <summary>
    ''' The parameterless constructor first builds a full default DataSet, which is then replaced by
    ''' a copy of this one. The table fields are re-pointed by name to the copied tables, so the
    ''' properties read the copy and not this object. _HasChanges is not carried over.
    ''' </summary>
    Public Function Copy() As ProjectData

        Try

            Dim projectData As New ProjectData()
            projectData.ProjectDataSet = Me._ProjectDataSet.Copy()
            projectData.ProjectDataTable = projectData.ProjectDataSet.Tables("WriterPadProject")
            projectData.GroupDataTable = projectData.ProjectDataSet.Tables("Group")
            projectData.NodeDataTable = projectData.ProjectDataSet.Tables("Node")
            projectData.FileName = Me._FileName
            projectData.FilePath = Me._FilePath
            Return projectData

        Catch ex As Exception

            Throw

        End Try

    End Function

    ''' <summary>
    ''' Removes the relations, then walks the tables from last to first so nodes and groups are
    ''' emptied before their project row. Each table and then the DataSet is disposed, but the
    ''' fields still reference them.
    ''' </summary>
    Public Sub Clear()

        Try

            Me._ProjectDataSet.Relations.Clear()

            For i As Integer = Me.ProjectDataSet.Tables.Count - 1 To 0 Step -1

                Me.ProjectDataSet.Tables(i).Clear()
                Me.ProjectDataSet.Tables(i).Dispose()

            Next

            Me._ProjectDataSet.Dispose()

            Me._FileName = ""
            Me._FilePath = ""

            Me._HasChanges = False

        Catch ex As Exception

            Throw

        End Try

    End Sub

#End Region

#Region " Properties "

    Public Property ProjectId() As Integer
        Get
            ' Every scalar property uses Rows(0), so an empty project table, for example from a
            ' file with no project element, throws IndexOutOfRangeException.
            Return CType(Me._ProjectDataTable.Rows(0)("ProjectId"), Integer)
        End Get
        Set(ByVal Value As Integer)
            Me._ProjectDataTable.Rows(0)("ProjectId") = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            ' A column with no value in the loaded XML reads as DBNull, so it is returned as an
            ' empty string rather than failing the cast.
            If Me._ProjectDataTable.Rows(0)("Title") Is DBNull.Value Then
                Return String.Empty
            End If
            Return CType(Me._ProjectDataTable.Rows(0)("Title"), String)
        End Get
        Set(ByVal Value As String)
            Me._ProjectDataTable.Rows(0)("Title") = Value
        End Set
    End Property

    Public Property Author() As String
        Get
            If Me._ProjectDataTable.Rows(0)("Author") Is DBNull.Value Then
                Return String.Empty
            End If
            Return CType(Me._ProjectDataTable.Rows(0)("Author"), String)
        End Get
        Set(ByVal Value As String)
            Me._ProjectDataTable.Rows(0)("Author") = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            If Me._ProjectDataTable.Rows(0)("Description") Is DBNull.Value Then
                Return String.Empty
            End If
            Return CType(Me._ProjectDataTable.Rows(0)("Description"), String)
        End Get
        Set(ByVal Value As String)
            Me._ProjectDataTable.Rows(0)("Description") = Value
        End Set
    End Property

    Public Property Created() As Date
        Get

            ' Created has no declared type, so it holds text. The setter stores the Date as a
            ' string, and this getter parses it back with the current culture.
            Date.TryParse(CType(Me._ProjectDataTable.Rows(0)("Created"), String), Me._Created)

            Return Me._Created
        End Get
        Set(ByVal Value As Date)
            Me._ProjectDataTable.Rows(0)("Created") = Value
        End Set
    End Property

    Public Property Updated() As Date
        Get

            Date.TryParse(CType(Me._ProjectDataTable.Rows(0)("Updated"), String), Me._Updated)

            Return Me._Updated
        End Get
        Set(ByVal Value As Date)
            Me._ProjectDataTable.Rows(0)("Updated") = Value
        End Set
    End Property

    Public Property LastSelectedNodeId() As Integer
        Get

            ' A missing value returns -1, the same value the default project row seeds.
            If Me._ProjectDataTable.Rows(0)("LastSelectedNodeId") Is DBNull.Value Then
                Return -1
            End If

            Return CType(Me._ProjectDataTable.Rows(0)("LastSelectedNodeId"), Integer)
        End Get
        Set(ByVal Value As Integer)
            Me._ProjectDataTable.Rows(0)("LastSelectedNodeId") = Value
        End Set
    End Property

    Public Property ProjectDataTable() As DataTable
        Get
            Return Me._ProjectDataTable
        End Get
        Set(ByVal Value As DataTable)
            Me._ProjectDataTable = Value
        End Set
    End Property

    Public Property GroupDataTable() As DataTable
        Get
            Return Me._GroupDataTable
        End Get
        Set(ByVal Value As DataTable)
            Me._GroupDataTable = Value
        End Set
    End Property

    Public Property NodeDataTable() As DataTable
        Get
            Return Me._NodeDataTable
        End Get
        Set(ByVal Value As DataTable)
            Me._NodeDataTable = Value
        End Set
    End Property

    Public Property ProjectDataSet() As DataSet
        Get
            Return Me._ProjectDataSet
        End Get
        Set(ByVal Value As DataSet)
            Me._ProjectDataSet = Value
        End Set
    End Property

    Public Property FileName() As String

        Get
            Return Me._FileName
        End Get
        Set(ByVal Value As String)
            Me._FileName = Value
        End Set
    End Property

    Public Property FilePath() As String
        Get
            Return Me._FilePath
        End Get
        Set(ByVal Value As String)
            Me._FilePath = Value
        End Set
    End Property

    Public ReadOnly Property HasChanges() As Boolean
        Get
            ' Reflects row edits since the last AcceptChanges, whether made through these
            ' properties or directly on the exposed tables.
            Return Me._ProjectDataSet.HasChanges()
        End Get
    End Property

#End Region

#Region " Group "

#Region " Public Methods "

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1002:DoNotExposeGenericLists")> _
    Public ReadOnly Property Groups() As Generic.List(Of GroupData)
        Get
            Return Me.GetGroups()
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Builds a new list on every call, one GroupData per group row, keyed by GroupId and given
    ''' this object. Because List.Sort is not stable, groups that share an Index can come back in
    ''' any order.
    ''' </summary>
    Private Function GetGroups() As Generic.List(Of GroupData)
        Try

            Dim groupList As New Generic.List(Of GroupData)
            Dim group As GroupData

            Dim groupRow As DataRow
            For Each groupRow In Me.GroupDataTable.Rows

                group = New GroupData(Me, CType(groupRow("GroupId"), Integer))

                groupList.Add(group)

            Next

            groupList.Sort(AddressOf CompareByIndex)

            Return groupList

        Catch ex As Exception

            Throw

        End Try
    End Function


    ''' <summary>
    ''' Orders groups by ascending Index: comparing Index 2 with Index 0 returns a positive value,
    ''' so the Index 0 group sorts first.
    ''' </summary>
    Private Shared Function CompareByIndex(ByVal group1 As WriterPad.GroupData, ByVal group2 As WriterPad.GroupData) As Integer

        Try
            Return group1.Index.CompareTo(group2.Index)

        Catch ex As Exception

            Throw

        End Try

    End Function

#End Region

#Region " Node "

#Region " Public Methods "

#End Region

#End Region

End Class
