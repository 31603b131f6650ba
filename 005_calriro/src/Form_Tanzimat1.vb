' Declares the controls and a few state fields of a Windows Forms form built from standard check
' boxes, combo boxes, labels and text boxes, plus DotNetBar tab panels, group panels and labels, a
' data grid with a binding navigator, and several custom text boxes. Every control field is
' declared WithEvents, so event handlers can attach to it with Handles clauses. The non-control
' fields hold a DataTable, two public integers that code outside the form can read or set, an
' Encrypt instance and a byte array; none is initialized here. Option Compare Text makes =, <, >,
' Like and similar string comparisons in this file case-insensitive under the current culture.
' That setting applies only to this source file.
Option Compare Text

Imports System.Data.Sql

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for designer-created components; disposing the container disposes every component
    ''' added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-bound
    ''' handlers to the new instance and detaches them from the old one.
    ''' </summary>
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents C10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents C12 As System.Windows.Forms.CheckBox
    Friend WithEvents C11 As System.Windows.Forms.CheckBox
    Friend WithEvents c7 As System.Windows.Forms.CheckBox
    Friend WithEvents c6 As System.Windows.Forms.CheckBox
    Friend WithEvents ch5 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DotNetBar tab items pair with tab control panels, and each panel holds the controls shown
    ''' while its tab is selected.
    ''' </summary>
    Friend WithEvents TabControlPanel6 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem7 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel7 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents GroupPanel8 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' These fields are typed by the project's own calriro.fensaroTexbox namespace, so their
    ''' behaviour comes from that class rather than from the standard TextBox.
    ''' </summary>
    Friend WithEvents t12 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t9 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t10 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t8 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t7 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t6 As calriro.fensaroTexbox.TextboxX_fensaro
    ''' <summary>
    ''' The grid has eight text columns declared here, and the order of these declarations need not
    ''' match the order the columns appear in on screen, which DisplayIndex controls.
    ''' </summary>
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A BindingNavigator moves through the records of the BindingSource assigned to it, and the
    ''' save and other tool-strip buttons below sit on its strip.
    ''' </summary>
    Friend WithEvents BindingNavigator3 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents saveToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupPanel10 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Declared with Dim at class level, so it is Private and stays Nothing until some code assigns
    ''' a table.
    ''' </summary>
    Dim dtab As DataTable
    ''' <summary>
    ''' Public Integer fields start at 0 and can be read or changed by any code holding a reference
    ''' to the form.
    ''' </summary>
    Public Ersal As Integer
    Public RozeErsal As Integer

    ''' <summary>
    ''' Encryptor and byte_arry are Private and stay Nothing until assigned, so code that uses them
    ''' before assignment would raise a NullReferenceException.
    ''' </summary>
    Dim Encryptor As Encrypt
    Dim byte_arry() As Byte
End Class
