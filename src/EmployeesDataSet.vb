' The employees of the database in src/Employees.sql, read and written through Npgsql with the connection string
' "Employees" of the program's config file.
Public Class EmployeesDataSet
    Inherits DataSet

    Public ReadOnly Property Employees As New DataTable("Employees")

    Public Sub New()
        ' New rows count down from -1 until the database numbers them.
        Dim id = Employees.Columns.Add("EmployeeID", GetType(Integer))
        id.AutoIncrement = True
        id.AutoIncrementSeed = -1
        id.AutoIncrementStep = -1
        Employees.PrimaryKey = {id}
        Employees.Columns.Add("FirstName", GetType(String))
        Employees.Columns.Add("LastName", GetType(String))
        Employees.Columns.Add("BirthDate", GetType(Date))
        Employees.Columns.Add("Notes", GetType(String))
        Employees.Columns.Add("Photo", GetType(Byte()))
        Tables.Add(Employees)
    End Sub
End Class

Namespace EmployeesDataSetTableAdapters

    Public Class EmployeesTableAdapter

        Public Property ClearBeforeFill As Boolean

        ' Rows are accepted only once the whole transaction of TableAdapterManager.UpdateAll is committed.
        Private ReadOnly Adapter As New NpgsqlDataAdapter() With {.AcceptChangesDuringUpdate = False}

        Public Sub New()
            Adapter.SelectCommand = New NpgsqlCommand("SELECT employeeid, firstname, lastname, birthdate, notes, photo FROM employees ORDER BY employeeid")
            Adapter.InsertCommand = Command("INSERT INTO employees (firstname, lastname, birthdate, notes, photo) VALUES (@FirstName, @LastName, @BirthDate, @Notes, @Photo) RETURNING employeeid", "FirstName", "LastName", "BirthDate", "Notes", "Photo")
            Adapter.InsertCommand.UpdatedRowSource = UpdateRowSource.FirstReturnedRecord
            Adapter.UpdateCommand = Command("UPDATE employees SET firstname = @FirstName, lastname = @LastName, birthdate = @BirthDate, notes = @Notes, photo = @Photo WHERE employeeid = @EmployeeID", "FirstName", "LastName", "BirthDate", "Notes", "Photo", "EmployeeID")
            Adapter.DeleteCommand = Command("DELETE FROM employees WHERE employeeid = @EmployeeID", "EmployeeID")
        End Sub

        Private Shared Function Command(sql As String, ParamArray columns As String()) As NpgsqlCommand
            Dim result As New NpgsqlCommand(sql)
            For Each column In columns
                result.Parameters.Add(New NpgsqlParameter With {.ParameterName = column, .SourceColumn = column})
            Next
            Return result
        End Function

        Friend Shared Function Connect() As NpgsqlConnection
            Return New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Employees").ConnectionString)
        End Function

        Public Function Fill(table As DataTable) As Integer
            If ClearBeforeFill Then table.Clear()
            Using connection = Connect()
                Adapter.SelectCommand.Connection = connection
                Return Adapter.Fill(table)
            End Using
        End Function

        ' Writes the rows' changes inside the transaction; an added row takes the id that the database gave it.
        Friend Function Update(rows As DataRow(), transaction As NpgsqlTransaction) As Integer
            For Each statement In {Adapter.InsertCommand, Adapter.UpdateCommand, Adapter.DeleteCommand}
                statement.Connection = transaction.Connection
                statement.Transaction = transaction
            Next
            Return Adapter.Update(rows)
        End Function
    End Class

    Public Class TableAdapterManager

        Public Enum UpdateOrderOption
            InsertUpdateDelete
        End Enum

        Public Property BackupDataSetBeforeUpdate As Boolean

        Public Property EmployeesTableAdapter As EmployeesTableAdapter

        Public Property UpdateOrder As UpdateOrderOption

        ' Writes the data set's added, changed and deleted rows, in that order, in one transaction.
        Public Function UpdateAll(dataSet As EmployeesDataSet) As Integer
            ' All picked before any is written, for an inserted row comes back from the adapter as a changed one.
            Dim changes = {DataViewRowState.Added, DataViewRowState.ModifiedCurrent, DataViewRowState.Deleted}.Select(Function(state) dataSet.Employees.Select("", "", state)).ToArray()
            Dim count = 0
            Using connection = EmployeesTableAdapter.Connect()
                connection.Open()
                Try
                    Using transaction = connection.BeginTransaction()
                        For Each rows In changes
                            count += EmployeesTableAdapter.Update(rows, transaction)
                        Next
                        transaction.Commit()
                    End Using
                Catch
                    ' Rolled back: the rows that were inserted are to be inserted again.
                    For Each row In changes(0)
                        row.AcceptChanges()
                        row.SetAdded()
                    Next
                    Throw
                End Try
            End Using
            dataSet.AcceptChanges()
            Return count
        End Function
    End Class
End Namespace
