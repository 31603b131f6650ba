Partial Class Form_Sabte_Budge
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    ' The boje column the amounts are typed into: the approved mab_m, or the supplement's mab_af.
    Protected mablag As String = "mab_m"
End Class
