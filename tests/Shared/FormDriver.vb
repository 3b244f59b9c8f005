'-- Test helpers shared by the test projects: drive forms under Xvfb and reach the stand-in database.
Friend Module FormDriver
    '-- Runs act; every MsgBox that opens meanwhile is answered with result, and its text is returned.
    Friend Function Answering(act As Action, Optional result As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        WhileRunning(act,
            Sub(f)
                If f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                    texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                    f.DialogResult = result
                    f.Close()
                End If
            End Sub)
        Return texts
    End Function

    '-- Runs act; the first visible form of type name 視窗 that it opens is handed to look, then closed. Returns whether it opened.
    Friend Function Watching(act As Action, 視窗 As String, look As Action(Of Form)) As Boolean
        Dim seen = False
        WhileRunning(act,
            Sub(f)
                If f.GetType().Name = 視窗 AndAlso f.Visible AndAlso Not seen Then
                    seen = True
                    look(f)
                    If f.Visible Then f.Close()
                End If
            End Sub)
        Return seen
    End Function

    '-- Runs act while a timer, pumped by any modal loop that act enters, hands each open form to handle.
    Private Sub WhileRunning(act As Action, handle As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).ToList().ForEach(handle)
        t.Start()
        Try
            act()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub

    '-- The first row of a month grid that is not a Saturday or Sunday.
    Friend Function 平日列(grid As DataGridView) As Integer
        For Each r As DataGridViewRow In grid.Rows
            Dim 星期 = r.Cells("星期").Value.ToString
            If 星期 <> "星期六" AndAlso 星期 <> "星期日" Then Return r.Index
        Next
        Return -1
    End Function

    '-- Disposes every default form instance of a program (its My.Forms object), so the next use makes a new one.
    Friend Sub ResetForms(forms As Object)
        For Each p In forms.GetType().GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) AndAlso p.CanWrite Then p.SetValue(forms, Nothing)
        Next
    End Sub

    '-- The grid's CellClick as a user's click raises it.
    Friend Sub ClickCell(grid As DataGridView, col As Integer, row As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).
            Invoke(grid, {New DataGridViewCellEventArgs(col, row)})
    End Sub

    Friend Function RowOf(grid As DataGridView, column As String, value As String) As Integer
        For Each r As DataGridViewRow In grid.Rows
            If Not r.IsNewRow AndAlso Convert.ToString(r.Cells(column).Value) = value Then Return r.Index
        Next
        Return -1
    End Function

    '-- Runs SQL on a database of the stand-in, values as parameters (@p0, @p1, ...); returns the first table.
    Friend Function Query(catalog As String, sql As String, ParamArray values() As Object) As DataTable
        Using cn As New SqlConnection("Data Source=127.0.0.1,14330;Initial Catalog=" & catalog & ";User ID=test;Password=test")
            Dim cmd As New SqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim t As New DataTable
            cn.Open()
            t.Load(cmd.ExecuteReader())
            Return t
        End Using
    End Function
End Module
