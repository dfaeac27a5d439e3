' Declares six menu-item fields shared by the main form's partial class; each holds Nothing until
' assigned.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Namespace COMERCIAL
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets a method of the class bind to these items' events with a Handles clause, and
    ''' Friend exposes them to the whole assembly.
    ''' </summary>
    Friend WithEvents TesoreriaOpcion1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TesoreriaOpcion2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlaneacionOpcionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenMPOpcionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralOpcionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CatalogosOpcionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
