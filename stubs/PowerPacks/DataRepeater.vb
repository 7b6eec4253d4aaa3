' Stand-in for the DataRepeater of Visual Basic Power Packs, which is not to be had here: only the members that
' Form1 uses. It shows one copy of ItemTemplate per record of the BindingSource that the template's controls are
' bound to, each copy bound to its own record, and keeps its items and the current record in step.
Public Class DataRepeater
    Inherits ContainerControl

    Public Event DrawItem As EventHandler(Of DataRepeaterItemEventArgs)

    Public ReadOnly Property ItemTemplate As New DataRepeaterItem()

    Private WithEvents Source As BindingSource

    Private Building As Boolean

    Public Sub New()
        AutoScroll = True
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        For Each control As Control In ItemTemplate.Controls
            For Each binding As Binding In control.DataBindings
                If TypeOf binding.DataSource Is BindingSource Then Source = binding.DataSource
            Next
        Next
        If Source IsNot Nothing Then ShowRecords()
    End Sub

    Private Sub Source_ListChanged(sender As Object, e As ListChangedEventArgs) Handles Source.ListChanged
        ' Mono's BindingSource.AddNew leaves Position where it was: a record that comes as a new item becomes current.
        If ShowRecords() AndAlso e.ListChangedType = ListChangedType.ItemAdded Then Source.Position = e.NewIndex
    End Sub

    Private Sub Source_PositionChanged(sender As Object, e As EventArgs) Handles Source.PositionChanged
        ShowCurrent()
    End Sub

    Private Sub ShowCurrent()
        If Source.Position >= 0 AndAlso Source.Position < Controls.Count Then ScrollControlIntoView(Controls(Source.Position))
    End Sub

    ' Builds the items again unless they already show the list's records in its order; tells whether it did.
    Private Function ShowRecords() As Boolean
        If Controls.Count = Source.Count AndAlso Enumerable.Range(0, Source.Count).All(Function(i) CType(Controls(i), DataRepeaterItem).Record Is Source(i)) Then Return False
        Building = True
        SuspendLayout()
        AutoScrollPosition = Point.Empty
        While Controls.Count > 0
            Controls(0).Dispose()
        End While
        For i = 0 To Source.Count - 1
            Dim item As New DataRepeaterItem With {.ItemIndex = i, .Record = Source(i), .Size = ItemTemplate.Size, .Location = New Point(0, i * ItemTemplate.Height)}
            ' The focus that leaves a disposed item enters others while they are built again: that moves nothing.
            Dim makeCurrent As EventHandler = Sub() If Not Building Then Source.Position = item.ItemIndex
            For Each control As Control In ItemTemplate.Controls
                Dim copy = CType(Activator.CreateInstance(control.GetType()), Control)
                For Each member As String In {"Name", "Multiline", "SizeMode", "Location", "Size", "Text", "TabIndex"}
                    Dim p = control.GetType().GetProperty(member)
                    If p IsNot Nothing Then p.SetValue(copy, p.GetValue(control))
                Next
                ' Mono's Binding constructor drops formattingEnabled; without it a null date or photo throws.
                For Each binding As Binding In control.DataBindings
                    copy.DataBindings.Add(New Binding(binding.PropertyName, item.Record, binding.BindingMemberInfo.BindingField, True) With {.FormattingEnabled = True})
                Next
                AddHandler copy.Click, makeCurrent
                item.Controls.Add(copy)
            Next
            AddHandler item.Enter, makeCurrent
            AddHandler item.Click, makeCurrent
            Controls.Add(item)
            ' What is typed goes into the record at once, for Mono's Validate pushes nothing. Not before the item shows
            ' its record: Mono's Binding would write each value it shows back into the record.
            For Each copy As Control In item.Controls
                For Each binding As Binding In copy.DataBindings
                    binding.DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged
                Next
            Next
            RaiseEvent DrawItem(Me, New DataRepeaterItemEventArgs(item))
        Next
        ResumeLayout()
        Building = False
        ShowCurrent()
        Return True
    End Function
End Class

Public Class DataRepeaterItem
    Inherits Panel

    Public Property ItemIndex As Integer

    Friend Record As Object
End Class

Public Class DataRepeaterItemEventArgs
    Inherits EventArgs

    Public ReadOnly Property DataRepeaterItem As DataRepeaterItem

    Public Sub New(item As DataRepeaterItem)
        DataRepeaterItem = item
    End Sub
End Class
