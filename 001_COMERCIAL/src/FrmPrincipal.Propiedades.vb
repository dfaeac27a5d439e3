' Main-form part that exposes the session's company name, company path, company ID, user number
' and user name as read/write properties over the fields PNomEmpresa, PRutaEmpresa, PIdEmpresa,
' Susuario and SNomusuario. Each time the form is activated, it also asks Windows to trim the
' process's memory.
Namespace COMERCIAL
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Private WithEvents btnExpan As System.Windows.Forms.PictureBox

    ' The ident of the entry concepts' list (document 32: tblconceptostk, ctipodoc 1000, ident 11)
    ' that FrmAlm07 filters its concept search by.
    Friend ReadOnly VSsTipoConexion As New System.Windows.Forms.Label With {.Text = "11"}

    'Empresa
    Public Property GObtEmpresa() As String
        Get
            Return PNomEmpresa
        End Get
        Set(ByVal value As String)
            PNomEmpresa = value
        End Set
    End Property
    'Ruta Empresa
    Public Property GObtrutaEmpresa() As String
        Get
            Return PRutaEmpresa
        End Get
        Set(ByVal value As String)
            PRutaEmpresa = value
        End Set
    End Property

    'ID Empresa
    Public Property GObtIDEmpresa() As String
        Get
            Return PIdEmpresa
        End Get
        Set(ByVal value As String)
            PIdEmpresa = value
        End Set
    End Property

    'Usuario
    Public Property Usuario() As Integer
        Get
            ' CInt converts the stored user value on every read.
            Return CInt(Susuario)
        End Get
        Set(ByVal value As Integer)
            Susuario = value
        End Set
    End Property

    'Nombre de Usuario 
    Public Property GobUsuario() As String
        Get
            Return SNomusuario
        End Get
        Set(ByVal value As String)
            SNomusuario = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on every activation, not just the first, so the trim repeats whenever focus returns to
    ''' this form.
    ''' </summary>
    Private Sub FrmPrincipal_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Dim myProcess As Process = Process.GetCurrentProcess
        ' With -1 for both the minimum and maximum sizes, the Win32 function of this name pages
        ' out as much of the working set as it can.
        OdbConnection.SetProcessWorkingSetSize(myProcess.Handle, -1, -1)
    End Sub

End Class
End Namespace
