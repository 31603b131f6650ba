Partial Class Form_gozarsh_amval
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    ' NoeMali, name_shercat and code_dy are Fensaro's (set_narmafzar, set_data), which the print
    ' routines import.
End Class
