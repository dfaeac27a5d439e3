Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ' The kinds of component a structure row holds (comp_mt), as the section keys of document type
    ' 90 (TiposDoc.Inventario) number them: 1 a material with a structure of its own, 3 raw
    ' material.
    Private Const MATERIAL As String = "1"
    Private Const MATERIA_PRIMA As String = "3"
    Private Enum TiposDoc
        Inventario = 90
    End Enum
    ' The estatus DevuelveDTS takes with the structure query.
    Private Const OrigenDatos As Byte = 0

    ''' <summary>The optimum level of the structure on screen, as the structure log records it.</summary>
    Private ReadOnly Property GNivel As Integer
        Get
            Return Val(txtNivelOptimo.Text)
        End Get
    End Property

    ''' <summary>Empties and hides the list of the structure's attached files (Adjuntar).</summary>
    Private Sub LimpiaPantallaAE()
        ListView1.Items.Clear()
        pnlArchivos.Visible = False
    End Sub

End Class
End Namespace
