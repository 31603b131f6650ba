Imports System.Reflection
Imports System.Runtime.CompilerServices

''' <summary>
''' Under Mono, a DataGridView shows empty cells in a column whose DataPropertyName is set after
''' the grid's DataSource: Mono's grid takes the column's field only when the data source is set.
''' The suite's forms bind their grids that way (DataSource, then each column's DataPropertyName),
''' so the programs install this at start: it sets the data source again when a column's
''' DataPropertyName changes, on every grid of the open forms, each taken up as its Load begins
''' (Mono's Application raises FormAdded there), so that Load's and Shown's own code read the
''' cells they bound. On .NET it does nothing.
''' </summary>
Public Module GridBinding
    Private ReadOnly seen As New ConditionalWeakTable(Of Control, Object)

    Public Sub Install()
        If Type.GetType("Mono.Runtime") Is Nothing Then Return
        AddHandler Application.Idle, AddressOf HookOpenForms
        GetType(Application).GetEvent("FormAdded", BindingFlags.Static Or BindingFlags.NonPublic).GetAddMethod(True).Invoke(Nothing, {New EventHandler(AddressOf HookOpenForms)})
    End Sub

    Private Sub HookOpenForms(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim mark As Object = Nothing
            If Not seen.TryGetValue(f, mark) Then
                seen.Add(f, Nothing)
                Hook(f)
            End If
        Next
    End Sub

    ' A grid bound before its form loads (by its designer, or by code that fills the form before
    ' it is shown) is bound again once.
    Private Sub Hook(ByVal c As Control)
        Dim g As DataGridView = TryCast(c, DataGridView)
        If g IsNot Nothing Then
            AddHandler g.ColumnDataPropertyNameChanged, AddressOf Rebind
            If g.Columns.Cast(Of DataGridViewColumn)().Any(Function(col) col.DataPropertyName <> "") Then Rebind(g, EventArgs.Empty)
        End If
        For Each child As Control In c.Controls
            Hook(child)
        Next
    End Sub

    Private Sub Rebind(ByVal sender As Object, ByVal e As EventArgs)
        Dim g As DataGridView = CType(sender, DataGridView)
        Dim source As Object = g.DataSource
        If source Is Nothing Then Return
        g.DataSource = Nothing
        g.DataSource = source
    End Sub
End Module
