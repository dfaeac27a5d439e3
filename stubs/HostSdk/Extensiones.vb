' Plain stand-in for the maker's control-extensions library Core.Comun.Extensiones.Controles (not the
' real library). The program reads one value of it: FRMPLN04 starts its Operacion with
' DataGridViewStandard.dgvNumeric, the first task its worker runs when the form opens, the load of the
' order lines (FRMPLN04's Llena_Detalles, 21).
Namespace Core.Comun.Extensiones.Controles

    Public Enum DataGridViewStandard As Byte
        dgvNumeric = 21
    End Enum

End Namespace
