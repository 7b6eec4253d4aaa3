''' <summary>
''' Drives Form1 end to end against the live employees table. Each test reseeds the table, shows the
''' form, then acts through the navigator buttons and the repeater's item controls. It checks the
''' bindings, the data set and the rows read back over a separate connection. The helpers find items
''' by index in control order, which the repeater keeps equal to the binding source's order. The
''' form belongs to one test-class instance; xUnit creates an instance per fact and calls Dispose
''' after it.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly Form As New Form1()

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    Private Shared Function Connect() As NpgsqlConnection
        Dim connection As New NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("Employees").ConnectionString)
        connection.Open()
        Return connection
    End Function

    ' Leaves these employees alone in the database, "first last" each; the first one has a photo.
    Private Shared Sub Seed(ParamArray names As String())
        ' A 4 by 4 PNG kept in memory; the first test checks that the first item's picture is 4
        ' pixels wide.
        Dim photo As New IO.MemoryStream()
        Using picture As New Bitmap(4, 4)
            picture.Save(photo, Imaging.ImageFormat.Png)
        End Using
        Using connection = Connect()
            ' RESTART IDENTITY makes the seeded employees take ids 1, 2, 3 in order, which the "id
            ' first last" strings the tests expect depend on.
            Call New NpgsqlCommand("TRUNCATE employees RESTART IDENTITY", connection).ExecuteNonQuery()
            For i = 0 To names.Length - 1
                Dim command As New NpgsqlCommand("INSERT INTO employees (firstname, lastname, birthdate, notes, photo) VALUES (@first, @last, @birth, @notes, @photo)", connection)
                command.Parameters.AddWithValue("first", names(i).Split(" "c)(0))
                command.Parameters.AddWithValue("last", names(i).Split(" "c)(1))
                ' Employee i is born on year 1980+i, month 1+i, day 1+i: for i = 1 that is 2
                ' February 1981, the date checked on Luis's item.
                command.Parameters.AddWithValue("birth", New Date(1980 + i, 1 + i, 1 + i))
                command.Parameters.AddWithValue("notes", "Notes " & i)
                ' Only the first employee gets the photo; the others get a database null, so their
                ' picture boxes show no image.
                command.Parameters.AddWithValue("photo", If(i = 0, photo.ToArray(), CObj(DBNull.Value)))
                command.ExecuteNonQuery()
            Next
        End Using
    End Sub

    ' The employees in the database, "id first last" each.
    Private Shared Function Rows() As String()
        ' The id and names are joined in SQL, so each row compares as one string, in id order.
        Using connection = Connect(), command As New NpgsqlCommand("SELECT employeeid || ' ' || firstname || ' ' || lastname FROM employees ORDER BY employeeid", connection), reader = command.ExecuteReader()
            Dim result As New List(Of String)
            While reader.Read()
                result.Add(reader.GetString(0))
            End While
            Return result.ToArray()
        End Using
    End Function

    Private Sub Open()
        Form.Show()
        ' Pumping messages lets the form load its data and lets the repeater build its items
        ' before any assertion reads them.
        Application.DoEvents()
    End Sub

    Private Function Items() As DataRepeaterItem()
        Return Form.DataRepeater1.Controls.OfType(Of DataRepeaterItem)().ToArray()
    End Function

    Private Sub Type(index As Integer, box As String, text As String)
        ' Setting Text reaches the record at once, because the repeater switches each copied
        ' binding to update on property change.
        Items()(index).Controls(box).Text = text
    End Sub

    Private Function InView(index As Integer) As Boolean
        ' The repeater scrolls its items, so an item is in view only when its whole height lies
        ' inside the client area.
        Return Items()(index).Top >= 0 AndAlso Items()(index).Bottom <= Form.DataRepeater1.ClientSize.Height
    End Function

    ' What a user does by typing into the navigator's position box and pressing Enter.
    Private Sub TypePosition(text As String)
        Form.BindingNavigatorPositionItem.Text = text
        ' OnKeyDown is protected, so reflection delivers the Enter key as a real key press would.
        GetType(ToolStripTextBox).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.BindingNavigatorPositionItem, {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub Opens_and_shows_each_employee_with_photo_and_colour()
        Seed("Ana Garcia", "Luis Perez", "Marta Ruiz")
        Open()
        Assert.Equal("Usando DataRepeater", Form.Text)
        Assert.Equal("of 3", Form.BindingNavigatorCountItem.Text)
        Assert.Equal({"Ana", "Luis", "Marta"}, Items().Select(Function(item) item.Controls("FirstNameTextBox").Text))
        Assert.Equal("Perez", Items()(1).Controls("LastNameTextBox").Text)
        Assert.Equal(New Date(1981, 2, 2), CType(Items()(1).Controls("BirthDateDateTimePicker"), DateTimePicker).Value.Date)
        Assert.Equal("Notes 1", Items()(1).Controls("NotesTextBox").Text)
        Assert.Equal(4, CType(Items()(0).Controls("PhotoPictureBox"), PictureBox).Image.Width)
        Assert.Null(CType(Items()(1).Controls("PhotoPictureBox"), PictureBox).Image)
        Assert.Equal({Color.AntiqueWhite, Color.Aqua, Color.AntiqueWhite}, Items().Select(Function(item) item.BackColor))
    End Sub

    <Fact>
    Public Sub Navigator_and_clicks_move_the_current_employee_into_view()
        Seed("Ana Garcia", "Luis Perez", "Marta Ruiz")
        Open()
        Form.BindingNavigatorMoveLastItem.PerformClick()
        Assert.Equal(2, Form.EmployeesBindingSource.Position)
        Assert.True(InView(2))
        ' Position 9 is past the three records and "x" is no number; the assertions below show
        ' that neither moves the current record from 2.
        TypePosition("9")
        TypePosition("x")
        Assert.Equal(2, Form.EmployeesBindingSource.Position)
        ' The box shows the 1-based position, so index 2 reads "3".
        Assert.Equal("3", Form.BindingNavigatorPositionItem.Text)
        TypePosition("1")
        Assert.Equal(0, Form.EmployeesBindingSource.Position)
        Assert.True(InView(0))
        ' Focus entering item 1 raises the item's Enter handler, which makes its record current.
        Items()(1).Controls("NotesTextBox").Focus()
        Application.DoEvents()
        Assert.Equal(1, Form.EmployeesBindingSource.Position)
    End Sub

    <Fact>
    Public Sub What_is_typed_into_an_item_goes_into_its_own_record_a_new_one_included()
        Seed("Ana Garcia", "Luis Perez")
        Open()
        Type(1, "FirstNameTextBox", "Luisa")
        CType(Items()(1).Controls("BirthDateDateTimePicker"), DateTimePicker).Value = New Date(1999, 9, 9)
        Assert.Equal({"Ana", "Luisa"}, Form.EmployeesDataSet.Employees.Rows.Cast(Of DataRow)().Select(Function(row) row("FirstName")))
        Assert.Equal(New Date(1999, 9, 9), Form.EmployeesDataSet.Employees.Rows(1)("BirthDate"))
        ' The new row raises ItemAdded; the repeater rebuilds to three items and moves Position to
        ' the new index, 2.
        Form.BindingNavigatorAddNewItem.PerformClick()
        Assert.Equal(3, Items().Length)
        Assert.Equal(2, Form.EmployeesBindingSource.Position)
        Type(2, "NotesTextBox", "New one")
        Assert.Equal("New one", CType(Form.EmployeesBindingSource.Current, DataRowView)("Notes"))
    End Sub

    <Fact>
    Public Sub Save_writes_added_changed_and_deleted_employees()
        Seed("Ana Garcia", "Luis Perez", "Marta Ruiz")
        Open()
        Form.BindingNavigatorAddNewItem.PerformClick()
        Type(3, "FirstNameTextBox", "Eva")
        Type(3, "LastNameTextBox", "Sanz")
        Type(1, "LastNameTextBox", "Gil")
        ' Ana becomes current, so Delete removes her and the items after her move up one index.
        Items()(0).Controls("NotesTextBox").Focus()
        Application.DoEvents()
        Form.BindingNavigatorDeleteItem.PerformClick()
        Assert.Equal({"Luis", "Marta", "Eva"}, Items().Select(Function(item) item.Controls("FirstNameTextBox").Text))
        Assert.Equal(0, Form.EmployeesBindingSource.Position)
        Form.EmployeesBindingNavigatorSaveItem.PerformClick()
        ' Ana's id 1 is gone, Luis is updated, and Eva's insert takes id 4 after the seeded ids 1
        ' to 3.
        Assert.Equal({"2 Luis Gil", "3 Marta Ruiz", "4 Eva Sanz"}, Rows())
        ' A fresh form reloads from the database, so its three items prove the save reached the
        ' table.
        Using again As New Form1()
            again.Show()
            Assert.Equal(3, again.DataRepeater1.Controls.Count)
        End Using
    End Sub

    <Fact>
    Public Sub A_new_employee_keeps_its_database_id_for_later_changes()
        Seed("Ana Garcia")
        Open()
        Form.BindingNavigatorAddNewItem.PerformClick()
        Type(1, "FirstNameTextBox", "Eva")
        ' The save gives the added row the id returned by RETURNING, 2, so the next save updates
        ' id 2 and the delete afterwards removes it.
        Form.EmployeesBindingNavigatorSaveItem.PerformClick()
        Type(1, "LastNameTextBox", "Sanz")
        Form.EmployeesBindingNavigatorSaveItem.PerformClick()
        Assert.Equal({"1 Ana Garcia", "2 Eva Sanz"}, Rows())
        Form.BindingNavigatorDeleteItem.PerformClick()
        Form.EmployeesBindingNavigatorSaveItem.PerformClick()
        Assert.Equal({"1 Ana Garcia"}, Rows())
    End Sub

    <Fact>
    Public Sub Save_writes_nothing_when_one_write_fails_and_all_once_mended()
        Seed("Ana Garcia", "Luis Perez")
        Open()
        Form.BindingNavigatorAddNewItem.PerformClick()
        Type(2, "FirstNameTextBox", "Eva")
        Type(2, "LastNameTextBox", "Sanz")
        Type(1, "LastNameTextBox", New String("x"c, 51))
        ' The write of the 51-character last name fails, as the test expects, and the one
        ' transaction rolls back Eva's insert too.
        Assert.ThrowsAny(Of PostgresException)(Sub() Form.EmployeesBindingNavigatorSaveItem.PerformClick())
        Assert.Equal({"1 Ana Garcia", "2 Luis Perez"}, Rows())
        Type(1, "LastNameTextBox", "Gil")
        Form.EmployeesBindingNavigatorSaveItem.PerformClick()
        ' The rolled-back insert used up id 3, since PostgreSQL does not roll back sequence
        ' values; Eva's row was marked added again, so this save inserts her with id 4.
        Assert.Equal({"1 Ana Garcia", "2 Luis Gil", "4 Eva Sanz"}, Rows())
    End Sub
End Class
