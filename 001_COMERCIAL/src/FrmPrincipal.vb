' Declares the controls of a Windows Forms main window and the data it holds: a menu bar with menu
' items and separators, a toolbar with four button fields, two panels, two buttons and a label,
' plus four public strings and private fields for controls built at run time. Every control field
' is declared WithEvents, so a method with a Handles clause naming it is attached when the field
' is assigned and detached if another object replaces it. No field here has an initializer. Until
' something assigns them, object and string fields stay Nothing and the integer stays 0. The
' declarations fix only type and access; text, parent item and order of each control are set where
' the controls are created.
Imports System
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Windows.Forms

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these fields reachable from any code in the same assembly, not only this form.
    ''' A field of a form class is only a reference. Its place in the menu tree comes from the Items
    ''' collection it is added to, not from where it is declared.
    ''' </summary>
    Friend WithEvents VentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiberarPedidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CerrarPedidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator draws a dividing line and takes no clicks. Fields like this one group
    ''' the items around them visually and need no handler.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificaciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReservadoDePTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaDePreciosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDePreciosGlobalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TesoreriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutorizaciónDeCréditoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlaneaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RequerimientosDeMPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignaciónDeRecursosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HojaDeEmbarqueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenMPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalidasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SustituciónDeMPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenDePTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalidasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DevolucionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaExistenciasXLoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IngenieriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstructuraDeProductosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CatalogosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaquinasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoldesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GruposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MaquinasMoldesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MPSustitutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FactoresDeConversionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoLaboralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DíasNoLaboralesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Several captions appear twice, once bare and once with a numeric suffix
    ''' (VentasToolStripMenuItem and VentasToolStripMenuItem1). The suffix only keeps identifiers
    ''' unique. Each is a separate object, and a Handles clause on one does not fire for the other.
    ''' </summary>
    Friend WithEvents GeneralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionDeEmpresasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TesoreriaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlaneaciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenMPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IngenieriaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoLaboralToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmpresaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstructuraDeProductosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CatalogosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiberaciónDePedidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CerrarPedidosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificaciónDePedidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReservadoDePTToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaDePreciosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDePreciosGlobalesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiberaciónDeCréditoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneraciónDeOPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlaneaciToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HojaDeEmbarqueToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Unlike ToolStripMenuItem1 to ToolStripMenuItem4, which are separators, this field is typed
    ''' ToolStripMenuItem. It can hold sub-items and raise Click.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalidasToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradasToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalidasToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LotesDeProducciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaquinasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoldesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GruposToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoldesMaquinasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MPSustitutaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FactorDeConversionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A MenuStrip is the bar that hosts top-level menu items. Only items added to its Items
    ''' collection, or to a sub-item's DropDownItems, appear on screen.
    ''' </summary>
    Friend WithEvents tsmPrincipal As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' These items are named with a letter and five digits rather than a caption. Code that looks
    ''' an item up by name, for example through a Controls or Items search by key, must use these
    ''' exact strings. Renaming one also breaks any Handles clause that names it.
    ''' </summary>
    Friend WithEvents M10000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M20000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M30000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M40000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M41000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M41002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M42000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M43000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M43001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M43002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M60000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M60004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M60005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M60006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M70000 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared like the other menu items, this field raises Click only once a handler is attached
    ''' through Handles or AddHandler.
    ''' </summary>
    Friend WithEvents tsmSalir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ToolStrip is a separate bar from the MenuStrip above. Its buttons are ToolStripButton
    ''' items, which have no drop-down list.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' tst1 to tst4 are distinct fields. Each click handler must name its own button.
    ''' </summary>
    Friend WithEvents tst1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tst2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tst3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tst4 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' VB allows accented letters in identifiers, so any code that refers to this label must spell
    ''' Evaluación with the accent.
    ''' </summary>
    Friend WithEvents Evaluación As System.Windows.Forms.Label
    Friend WithEvents M45001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M42004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M41003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M41001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M42005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44011 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M60007 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M60008 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50026 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50009 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21012 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M10004 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Button1 and Button2 are ordinary Buttons placed among the form's controls, unlike the
    ''' ToolStrip items, which live inside a strip.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' pnlExpand is declared at design level, unlike expanderPanel below, which is a private field
    ''' for a panel built while the program runs.
    ''' </summary>
    Friend WithEvents pnlExpand As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' These two separators have higher numbers than the menu separators above. They are still
    ''' plain ToolStripSeparator fields with no events of interest.
    ''' </summary>
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' These four Public fields are instance members, so each FrmPrincipal object carries its own
    ''' copy. Code reading them must reach the same instance that set them. An empty string and
    ''' Nothing are different values here, and a comparison with = treats them alike, while Is
    ''' Nothing does not.
    ''' </summary>
    Public PNomEmpresa As String
    Public PRutaEmpresa As String
    ''' <summary>
    ''' PIdEmpresa is held as a String, not a number. Comparing or sorting it follows text rules, so
    ''' "10" sorts before "9".
    ''' </summary>
    Public PIdEmpresa As String
    ''' <summary>
    ''' Susuario is an instance field, while SNomusuario below is Shared. Setting one does not set
    ''' the other.
    ''' </summary>
    Public Susuario As String
    ' The signed-in user's name is one for the program: ClsFuncionesSDK.documentoAltonivel also reads it
    ' from a form's worker thread (FrmAmp01's bkwMovAlmacen), where My.Forms gives another main window.
    Public Shared SNomusuario As String
    ''''''''''''''''''''''''''' CLASES '''''''''''''''''''''''''''''

#Region "DECLARACIONES VARAIBLES"
    'declaracion de controles dinamicos en runtime
    Dim pic As PictureBox
    ''' <summary>
    ''' Dim at class level declares Private fields. These references are kept between events so that
    ''' code can reuse or remove the controls it creates at run time. A created control shows on
    ''' screen only after it is added to a parent's Controls collection.
    ''' </summary>
    Dim expanderPanel As Panel
    Dim expanderGroup As GroupBox
    ''' <summary>
    ''' flpLargo is an Integer and starts at 0. Code that uses it as a size or position before
    ''' assigning it gets 0.
    ''' </summary>
    Dim flpLargo As Integer
#End Region

End Class
End Namespace
