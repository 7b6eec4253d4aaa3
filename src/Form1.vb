' Loads the employee rows into the dataset when the form opens, lets the navigator and the
' repeater browse and edit them, and writes changes back when Save is clicked. The navigator's
' position box and the repeater's alternating row colours are handled by hand.
Imports Microsoft.VisualBasic.PowerPacks

Public Class Form1

    Private Sub EmployeesBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeesBindingNavigatorSaveItem.Click
        ' Validate and EndEdit commit pending control and row edits first, so UpdateAll sees them;
        ' without EndEdit the current row's edit would not be saved.
        Me.Validate()
        Me.EmployeesBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.EmployeesDataSet)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.EmployeesTableAdapter.Fill(Me.EmployeesDataSet.Employees)

    End Sub

    ' Mono's BindingNavigator shows the position but never reads what is typed into its box.
    Private Sub BindingNavigatorPositionItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigatorPositionItem.KeyDown
        Dim position As Integer
        If e.KeyCode <> System.Windows.Forms.Keys.Enter Then Return
        ' The box is 1-based and Position is 0-based, so typing 3 with 5 rows sets Position to 2;
        ' text that is not a number or is out of range leaves Position unchanged.
        If Integer.TryParse(Me.BindingNavigatorPositionItem.Text, position) AndAlso position >= 1 AndAlso position <= Me.EmployeesBindingSource.Count Then
            Me.EmployeesBindingSource.Position = position - 1
        End If
        ' The box is rewritten in every case, so invalid input is replaced by the current 1-based
        ' position.
        Me.BindingNavigatorPositionItem.Text = (Me.EmployeesBindingSource.Position + 1).ToString()
    End Sub

    Private Sub DataRepeater1_DrawItem(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.PowerPacks.DataRepeaterItemEventArgs) Handles DataRepeater1.DrawItem
        ' Items at even indexes (0, 2, 4) get AntiqueWhite and odd ones get Aqua.
        If (e.DataRepeaterItem.ItemIndex Mod 2 = 0) Then
            e.DataRepeaterItem.BackColor = Color.AntiqueWhite
        Else
            e.DataRepeaterItem.BackColor = Color.Aqua
        End If
    End Sub
End Class
