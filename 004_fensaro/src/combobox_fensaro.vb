Namespace Global.combobox_fensaro
    ''' <summary>
    ''' The suite's combo box (namespace and class as the forms name them). The forms use only
    ''' ComboBox members: SelectedIndex, Items, DropDownStyle, DroppedDown and the key events.
    ''' </summary>
    Public Class combobox_fensaro
        Inherits System.Windows.Forms.ComboBox
    End Class
End Namespace

Namespace Global.combobox_chekad
    ''' <summary>
    ''' The same combo box under the name other forms give it.
    ''' </summary>
    Public Class combobox_chekad
        Inherits Global.combobox_fensaro.combobox_fensaro
    End Class
End Namespace
