' Declares the designer-managed fields of a Windows Forms form: three DataGridView grids, the
' text, check-box and other columns they can hold, DotNetBar group panels and buttons, text boxes,
' labels, a tool-strip button and a Janus ribbon adorner. It also declares a SQL Server
' connection, nineteen public string fields and four Boolean flags that the form's members share.
' Every field here is only declared and holds its default value until some other code assigns it,
' so each one must be set before it is read.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the components the designer registers so they can be disposed together with the form.
    ''' It is Nothing until assigned, so any disposal code must check for Nothing before calling
    ''' Dispose on it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared WithEvents so that handlers can attach with Handles clauses.
    ''' Friend access lets other code in the same assembly reach the control directly. The numbered
    ''' names do not tell which grid a column belongs to, and the names mix
    ''' DataGridViewTextBoxColumnN with ColumnN, so check a column's actual parent before renaming
    ''' or removing it.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check-box column holds a Boolean value in each cell, unlike the text columns around it.
    ''' </summary>
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Declaration order does not decide layout or nesting. The panel that holds each grid is set
    ''' where the controls are added to one another, not by this list.
    ''' </summary>
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    ''' <summary>
    ''' DataGridView3 is declared next to GroupPanel4, while DataGridView4 sits next to GroupPanel3.
    ''' The grid and panel numbers do not pair up.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a second check-box column in the same style, so its cells also hold Boolean values.
    ''' </summary>
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' GroupPanel3 comes from the DotNetBar library, as do GroupPanel2, GroupPanel4 and the ButtonX
    ''' buttons.
    ''' </summary>
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    ''' <summary>
    ''' DataGridView2 is declared after GroupPanel2. Its columns are found by reading which grid
    ''' each column was added to, not by its name.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These are DotNetBar ButtonX controls. Their Click events can be handled through WithEvents
    ''' in the same way as the standard buttons.
    ''' </summary>
    Friend WithEvents Button24 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Button25 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' TextBox9 and TextBox10 are declared between Label9 and Label10. The pairing of labels with
    ''' text boxes comes from the layout, not from this order.
    ''' </summary>
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Button50 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Button40 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Button41 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' TextBox11 and TextBox12 repeat the same pattern with Label11 and Label12.
    ''' </summary>
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Button51 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' A ToolStripButton lives inside a ToolStrip, not directly on the form surface.
    ''' </summary>
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The OfficeFormAdorner comes from the Janus ribbon library and changes how the form's frame
    ''' is drawn.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column5 is the only check-box column among the ColumnN fields.
    ''' </summary>
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column50 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes this field private to the form. The connection stays Nothing until
    ''' it is created, and it must be opened before any SqlCommand that uses it runs. Every member
    ''' of the form shares this one instance, so closing it affects them all.
    ''' </summary>
    Dim con As SqlConnection
    ''' <summary>
    ''' In Visual Basic the single As String at the end of the list applies to every name in it, so
    ''' s1 through s11 are all strings. Their default value is Nothing, and they are public, so code
    ''' outside the form can read or assign them.
    ''' </summary>
    Public s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11 As String
    ''' <summary>
    ''' s12 through s19 follow the same rule as the line above, so the form has nineteen public
    ''' string fields in total.
    ''' </summary>
    Public s12, s13, s14, s15, s16, s17, s18, s19 As String
    ''' <summary>
    ''' Dim makes these four flags private. They all start as False, so any logic that reads them
    ''' before they are set sees False.
    ''' </summary>
    Dim sabt_sanad, flag_sand, flag_sand1, sabt_sanad1 As Boolean
End Class
