' Clicking the tsbagregar toolbar button runs the form's agregar routine, which this file only
' calls.
Option Strict Off

Imports Core.Sistema.Datos
Imports Core.Comercial.Datos
Imports Core.Comercial.Negocios
Imports Interfaces.Comercial.Venta
Imports System.Drawing.Printing
Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Handles clause wires this handler, so tsbagregar must be declared WithEvents.
    ''' </summary>
    Private Sub tsbagregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbagregar.Click

        ' The sender and event arguments are not passed on.
        agregar()


    End Sub

End Class
End Namespace
