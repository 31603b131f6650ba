' Lists the records of table p_sal_mali and checks entries before they are saved. Each record has
' a code, a name, a start value (shoro) and an end value (payan), and is scoped to the five codes
' held in set_data. dg_show reloads the grid for that scope, and reset clears the code box and
' then calls dg_show. max_code proposes the next code, and sabt_error checks an entry before
' saving. Every query repeats the same five-field filter, and each one overwrites a result
' variable shared by all these methods before that variable is read.
Imports System.Resources
Imports System.Drawing.Printing
Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents closeToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents CheckBox1 As CheckBx.CheckBx
    Friend WithEvents ComboBox1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents EditToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SelectToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents t_d_t As System.Windows.Forms.TextBox
    Friend WithEvents t_d_s As System.Windows.Forms.TextBox
    ''' <summary>
    ''' dg_show binds these four columns by position to code, name, shoro and payan.
    ''' </summary>
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Returns one more than the highest code in the current scope, so a highest code of 41 gives
    ''' 42. MAX without GROUP BY still yields one row when the scope is empty; that row holds NULL,
    ''' Val of its empty text is 0, and the result is 1.
    ''' </summary>
    Private Function max_code() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code) as [max] FROM p_sal_mali  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim m_c As Integer
        If dt.Rows.Count > 0 Then
            m_c = Val(dt.Rows(0)(0).ToString) + 1
        Else
            m_c = 1
        End If
        ' A result above 999999 is not returned; 0 is returned in its place.
        If m_c > 999999 Then
            m_c = 0
        End If
        Return m_c
    End Function
    ''' <summary>
    ''' Rebinds the grid to the scope's records, ordered by start value with the largest first.
    ''' </summary>
    Public Sub dg_show()
        Try
            ' If unbinding the old source throws, the method returns without reloading the grid.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Return
        End Try
        dt = objDbfunctions.FunQry("SELECT code,name,shoro,payan,code_sale_gabl from p_sal_mali  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ORDER BY shoro DESC", ClsFunction.DataType.DataTable)
        ' With column generation off, only the designer's columns appear, and each gets its field
        ' through the DataPropertyName set below.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(2).DataPropertyName = "shoro"
        DataGridView1.Columns(3).DataPropertyName = "payan"
        ' Clears the default selection. When the grid has no rows, CurrentRow is Nothing and the
        ' resulting exception is swallowed.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Readies the form for a new entry. An empty code box is what sabt_error later treats as a new
    ''' record.
    ''' </summary>
    Private Sub reset()
        TextBoxX1.Text = " "
        TextBoxX1.Clear()
        dg_show()
        TextBoxX2.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when another record in the scope already has the typed name, because Exit
    ''' Function leaves the function's default False as its result. Every other path reaches the
    ''' final Return True.
    ''' </summary>
    Private Function sabt_error() As Boolean
        Dim sabt As Boolean = False
        ' Excluding the record's own code lets an edited record keep its name without matching
        ' itself. Quotes are doubled so names containing apostrophes still match, and the N prefix
        ' keeps the Unicode name intact.
        dt = objDbfunctions.FunQry("SELECT code FROM p_sal_mali where code <>'" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and name = N'" & Replace(Trim(TextBoxX2.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            TextBoxX2.SelectAll()
            Exit Function
        ElseIf Trim(TextBoxX1.Text) = "" Then
            dt = objDbfunctions.FunQry("select max(payan) as max_payan from p_sal_mali  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("select max(payan) as max_payan from p_sal_mali where code <'" & Val(TextBoxX1.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
        ' MAX over no matching rows yields NULL, which reads as empty text, so this guard skips
        ' the comparison in that case.
        If dt.Rows.Count > 0 And Trim(dt.Rows(0)(0).ToString) <> "" Then
            ' Both sides are trimmed strings, so this comparison follows text order rather than
            ' numeric order.
            If Trim(dt.Rows(0)(0).ToString) >= Trim(TextBoxX3.Text) Then
            End If

        End If
        If Trim(TextBoxX1.Text) <> "" Then
            'دریافت شروع بازه بعدی
            dt = objDbfunctions.FunQry("select min(shoro) as min_shoro from p_sal_mali where code >'" & Val(TextBoxX1.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' MIN over no later records also yields NULL, so the same empty-text guard applies
            ' here.
            If dt.Rows.Count > 0 And Trim(dt.Rows(0)(0).ToString) <> "" Then
                If TextBoxX1.Enabled Then
                End If
                If (Trim(dt.Rows(0)(0).ToString) <= Trim(TextBoxX4.Text) And Trim(dt.Rows(0)(0).ToString) <> "") Then
                End If
            End If
        End If
        Return True
    End Function

End Class
