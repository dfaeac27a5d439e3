Namespace COMERCIAL
Public Class ClsFuncionesAdminPAQ

    Dim ICLSdevuelveDts As New CLSdevuelveDts

    Public Sub New()

    End Sub

    Public Function CalculaCosto(ByVal idprod As Integer) As Double

        Dim margen As Double

        Dim costo As Double

        margen = ICLSdevuelveDts.DevuelveValor(" cmargenu01 ", " mgw10005 ", "WHERE  cidprodu01=" & idprod, "S")

        costo = ICLSdevuelveDts.DevuelveValor(" ccostoes01 ", " mgw10005 ", " WHERE  cidprodu01=" & idprod, "S")

        ' Turns a percentage into a multiplier: a margin of 25 gives 1.25, and times a cost of
        ' 80 gives 100; a margin of 0 gives the cost.
        margen = (margen / 100) + 1
        margen = margen * costo

        Return margen

    End Function

End Class
End Namespace
