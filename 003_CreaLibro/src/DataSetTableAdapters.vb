' Table adapters of GestioneLibriDataSet (elenco_libri, the library list) and LibroInUsoDataSet
' (libri, the pages of one book), over the Jet OLE DB stand-in (stubs/OleDb). Each adapter reads
' its connection string from My.Settings when it connects, because the forms point those settings
' at another .mdb at run time.

''' <summary>Fill (in the given order) and Update of one table keyed by its autoincrement ID; the other columns go to the
''' database as ? parameters, the key of UPDATE and DELETE is the row's original ID.</summary>
Public MustInherit Class JetTableAdapter
    Inherits Global.System.ComponentModel.Component

    Private ReadOnly ConnectionString As Func(Of String)
    Private ReadOnly Connection As New Global.Jet.OleDb.OleDbConnection()
    Private ReadOnly Adapter As New Global.Jet.OleDb.OleDbDataAdapter()

    Public Property ClearBeforeFill As Boolean = True

    Protected Sub New(connectionString As Func(Of String), table As String, order As String, ParamArray columns() As String)
        Me.ConnectionString = connectionString
        Dim names = String.Join(", ", columns.Select(Function(c) "[" & c & "]"))
        Adapter.SelectCommand = Command("SELECT ID, " & names & " FROM " & table & " ORDER BY " & order)
        Adapter.InsertCommand = Command("INSERT INTO " & table & " (" & names & ") VALUES (" &
                                        String.Join(", ", columns.Select(Function(c) "?")) & ")", columns)
        Adapter.UpdateCommand = Command("UPDATE " & table & " SET " & String.Join(", ", columns.Select(Function(c) "[" & c & "] = ?")) &
                                        " WHERE ID = ?", columns.Concat({"ID"}).ToArray())
        Adapter.DeleteCommand = Command("DELETE FROM " & table & " WHERE ID = ?", "ID")
    End Sub

    Private Function Command(sql As String, ParamArray columns() As String) As Global.Jet.OleDb.OleDbCommand
        Dim result As New Global.Jet.OleDb.OleDbCommand(sql, Connection)
        For Each column In columns
            Dim parameter = result.CreateParameter()
            parameter.SourceColumn = column
            If column = "ID" Then parameter.SourceVersion = DataRowVersion.Original
            result.Parameters.Add(parameter)
        Next
        Return result
    End Function

    Public Function Fill(dataTable As DataTable) As Integer
        If ClearBeforeFill Then dataTable.Clear()
        Connection.ConnectionString = ConnectionString()
        Return Adapter.Fill(dataTable)
    End Function

    Public Function Update(dataTable As DataTable) As Integer
        Connection.ConnectionString = ConnectionString()
        Return Adapter.Update(dataTable)
    End Function
End Class

''' <summary>What the designers set on a TableAdapterManager.</summary>
Public MustInherit Class JetTableAdapterManager
    Inherits Global.System.ComponentModel.Component

    Public Enum UpdateOrderOption
        InsertUpdateDelete = 0
        UpdateInsertDelete = 1
    End Enum

    Public Property UpdateOrder As UpdateOrderOption
    Public Property BackupDataSetBeforeUpdate As Boolean
End Class

Namespace GestioneLibriDataSetTableAdapters
    Public Class elenco_libriTableAdapter
        Inherits JetTableAdapter

        Public Sub New()
            MyBase.New(Function() My.Settings.RunTimeLibriConnectionString, "elenco_libri", "ID",
                       "Titolo libro", "biblioteca", "nomeMDB_Cartella", "ImmagineCopertina")
        End Sub
    End Class

    Public Class TableAdapterManager
        Inherits JetTableAdapterManager

        Public Property elenco_libriTableAdapter As elenco_libriTableAdapter
    End Class
End Namespace

Namespace LibroInUsoDataSetTableAdapters
    Public Class libriTableAdapter
        Inherits JetTableAdapter

        Public Sub New()
            MyBase.New(Function() My.Settings.RunTimeLibroInUsoConnectionString, "libri", "numero_pagina",
                       "numero_pagina", "testo_pagina", "immagine", "video", "suono")
        End Sub
    End Class

    Public Class TableAdapterManager
        Inherits JetTableAdapterManager

        Public Property libriTableAdapter As libriTableAdapter
    End Class
End Namespace
