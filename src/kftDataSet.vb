Imports Mono.Data.Sqlite
''' <summary>
''' The draw tables of kft.mdb: one table a lottery, each with 期号 (key) and 开奖号.
''' </summary>
Partial Public Class kftDataSet
    Inherits DataSet

    ''' <summary>
    ''' Builds thirteen tables, each with a String primary key 期号 and a 开奖号 column.
    ''' TableAdapterManager.UpdateAll pairs Tables(i) with adapter i, so this name order must match
    ''' its adapter array.
    ''' </summary>
    Public Sub New()
        For Each name As String In New String() {"kah", "kbj", "kfj", "kgx", "kgs", "kgz", "kheb", "khn", "khub", "kjl", "kjs", "kjx", "ksh"}
            Dim tb As DataTable = Me.Tables.Add(name)
            ' The key lets Rows.Find locate an issue and rejects a second row with the same 期号 by
            ' throwing ConstraintException.
            tb.PrimaryKey = New DataColumn() {tb.Columns.Add("期号", GetType(String))}
            tb.Columns.Add("开奖号", GetType(String))
        Next
    End Sub

    ''' <summary>
    ''' Each property returns the table of that name, which the constructor always adds.
    ''' </summary>
    Public ReadOnly Property kah() As DataTable
        Get
            Return Me.Tables("kah")
        End Get
    End Property
    Public ReadOnly Property kbj() As DataTable
        Get
            Return Me.Tables("kbj")
        End Get
    End Property
    Public ReadOnly Property kfj() As DataTable
        Get
            Return Me.Tables("kfj")
        End Get
    End Property
    Public ReadOnly Property kgx() As DataTable
        Get
            Return Me.Tables("kgx")
        End Get
    End Property
    Public ReadOnly Property kgs() As DataTable
        Get
            Return Me.Tables("kgs")
        End Get
    End Property
    Public ReadOnly Property kgz() As DataTable
        Get
            Return Me.Tables("kgz")
        End Get
    End Property
    Public ReadOnly Property kheb() As DataTable
        Get
            Return Me.Tables("kheb")
        End Get
    End Property
    Public ReadOnly Property khn() As DataTable
        Get
            Return Me.Tables("khn")
        End Get
    End Property
    Public ReadOnly Property khub() As DataTable
        Get
            Return Me.Tables("khub")
        End Get
    End Property
    Public ReadOnly Property kjl() As DataTable
        Get
            Return Me.Tables("kjl")
        End Get
    End Property
    Public ReadOnly Property kjs() As DataTable
        Get
            Return Me.Tables("kjs")
        End Get
    End Property
    Public ReadOnly Property kjx() As DataTable
        Get
            Return Me.Tables("kjx")
        End Get
    End Property
    Public ReadOnly Property ksh() As DataTable
        Get
            Return Me.Tables("ksh")
        End Get
    End Property
End Class

Namespace kftDataSetTableAdapters
    ''' <summary>
    ''' Reads and writes one table of kft.mdb (an SQLite file beside the exe); the table is named by
    ''' the adapter, e.g. kahTableAdapter for kah. A missing file is not created.
    ''' </summary>
    Public MustInherit Class kftTableAdapter
        ''' <summary>
        ''' When true, Fill empties the table first, so a reload does not keep stale rows alongside
        ''' the fetched ones.
        ''' </summary>
        Public ClearBeforeFill As Boolean = True

        ''' <summary>
        ''' Computed once from the program folder, so the file is found whatever the working
        ''' directory.
        ''' </summary>
        Private Shared ReadOnly MdbPath As String = IO.Path.Combine(Application.StartupPath, "kft.mdb")

        Private Function F_adapter(ByVal tb As DataTable) As SqliteDataAdapter
            ' FailIfMissing makes opening throw instead of creating an empty database file.
            Dim cn As New SqliteConnection("Data Source=" & MdbPath & ";FailIfMissing=True")
            ' The table name comes from the DataTable passed in, so the table read or written is
            ' chosen by the caller and not by the adapter subclass. The SELECT also gives the
            ' command builder the columns and key it needs to generate INSERT, UPDATE and DELETE.
            Return New SqliteDataAdapter("SELECT 期号, 开奖号 FROM " & tb.TableName & " ORDER BY 期号", cn)
        End Function

        Public Function Fill(ByVal tb As DataTable) As Integer
            ' Clearing happens before the file check, so with kft.mdb missing the table ends up
            ' empty and 0 is returned.
            If Me.ClearBeforeFill Then tb.Clear()
            ' Fm_start tells of a missing kft.mdb itself; the tables then stay empty.
            If Not IO.File.Exists(MdbPath) Then Return 0
            Using da As SqliteDataAdapter = F_adapter(tb)
                ' Returns the number of rows loaded.
                Return da.Fill(tb)
            End Using
        End Function

        Public Function Update(ByVal rows() As DataRow) As Integer
            ' An empty array returns without touching the file; otherwise rows(0) would throw. All
            ' rows are taken to belong to rows(0)'s table.
            If rows.Length = 0 Then Return 0
            Using da As SqliteDataAdapter = F_adapter(rows(0).Table)
                ' Creating the builder attaches it to the adapter, which then generates the
                ' INSERT, UPDATE and DELETE commands that Update needs.
                Dim cb As New SqliteCommandBuilder(da)
                ' Each row saved is accepted and turns Unchanged. There is no existence check
                ' here, so with kft.mdb missing the connection open throws.
                Return da.Update(rows)
            End Using
        End Function
    End Class

    ''' <summary>
    ''' The subclasses add nothing; they give the manager's fields distinct types.
    ''' </summary>
    Public Class kahTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class kbjTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class kfjTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class kgxTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class kgsTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class kgzTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class khebTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class khnTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class khubTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class kjlTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class kjsTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class kjxTableAdapter
        Inherits kftTableAdapter
    End Class
    Public Class kshTableAdapter
        Inherits kftTableAdapter
    End Class

    ''' <summary>
    ''' Saves the changed rows of every table through its adapter: inserts, then updates, then deletes.
    ''' </summary>
    Public Class TableAdapterManager
        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
        End Enum

        Public BackupDataSetBeforeUpdate As Boolean
        Public UpdateOrder As UpdateOrderOption
        ''' <summary>
        ''' UpdateAll calls every one of these, so each must be set before it runs.
        ''' </summary>
        Public kahTableAdapter As kahTableAdapter
        Public kbjTableAdapter As kbjTableAdapter
        Public kfjTableAdapter As kfjTableAdapter
        Public kgxTableAdapter As kgxTableAdapter
        Public kgsTableAdapter As kgsTableAdapter
        Public kgzTableAdapter As kgzTableAdapter
        Public khebTableAdapter As khebTableAdapter
        Public khnTableAdapter As khnTableAdapter
        Public khubTableAdapter As khubTableAdapter
        Public kjlTableAdapter As kjlTableAdapter
        Public kjsTableAdapter As kjsTableAdapter
        Public kjxTableAdapter As kjxTableAdapter
        Public kshTableAdapter As kshTableAdapter

        Public Function UpdateAll(ByVal ds As kftDataSet) As Integer
            Dim ta() As kftTableAdapter = {kahTableAdapter, kbjTableAdapter, kfjTableAdapter, kgxTableAdapter, kgsTableAdapter, kgzTableAdapter, khebTableAdapter, khnTableAdapter, khubTableAdapter, kjlTableAdapter, kjsTableAdapter, kjxTableAdapter, kshTableAdapter}
            Dim n As Integer = 0
            ' The outer loop is by row state, so every table's inserts go before any update, and
            ' those before any delete.
            For Each st As DataViewRowState In {DataViewRowState.Added, DataViewRowState.ModifiedCurrent, DataViewRowState.Deleted}
                For i As Integer = 0 To ta.Length - 1
                    ' Rows saved in the Added pass are accepted and become Unchanged, so the
                    ' ModifiedCurrent pass does not send them again.
                    n += ta(i).Update(ds.Tables(i).Select("", "", st))
                Next
            Next
            ' Total rows saved across all tables and states: for example, 3 added rows in kah and
            ' 1 deleted row in kbj give 4.
            Return n
        End Function
    End Class
End Namespace
