' Holds the program's shared state as module-level globals: the database connections, working
' lists, search and document settings, and Win32 INI-file declarations. CreaConnection builds
' either an OLE DB connection to a Visual FoxPro data folder for AdminPAQ or two SQL Server
' connections to a catalog, and stores them in the shared fields. The getConnection properties
' return those fields, and CerrarBD closes them. The SQL login fields must be filled before
' CreaConnection is called, because it reads them. clsCapas carries one record of lot number,
' dates, customs entry, units and cost, and lstCapas collects these records.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlConnection
Imports COMERCIAL.Funciones_Globales

Namespace COMERCIAL
Module OdbConnection
    Public lstCapas As List(Of clsCapas) = New List(Of clsCapas)

    Public lstCaracteristicas As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Starts as Nothing and is assigned only by CreaConnection on the AdminPAQ path, which is why
    ''' CerrarBD closes it with the null-conditional operator.
    ''' </summary>
    Public ODBConnection As OleDbConnection
    ''' <summary>
    ''' Both SQL connections are created empty at load, so they are never Nothing. CreaConnection
    ''' replaces them with configured instances but does not open them.
    ''' </summary>
    Public SQLConnection As New SqlConnection
    Public SQLConnection2 As New SqlConnection

    Public buscaF3 As Byte = 0
    Public sTransac As String = Nothing
    Public sTipoSistema As String = Nothing

    Public GCampo1 As String
    Public GCampo2 As String
    Public GCampo3 As String

    Public sCodProv As New List(Of String)
    Public lDatosComp As New List(Of ClsCompMRP)


    Public Gtabla As String
    Public GCondicion As String

    Public sProveedor As String = Nothing

    ''' <summary>
    ''' Read by CreaConnection on the SQL Server path to build the connection string, so they must
    ''' be set before it runs.
    ''' </summary>
    Public sInstancia As String = Nothing
    Public sUsuario As String = Nothing
    Public sPassword As String = Nothing

    Public StrRutaDatos2 As String = Nothing

    ''' <summary>
    ''' Chooses the provider from sTipoSystem, not from sTipoSistema, which it leaves unchanged;
    ''' code elsewhere compares sTipoSistema, so the two must agree. No connection is opened here.
    ''' The return value is always ODBConnection, so on the SQL path it is Nothing unless an earlier
    ''' AdminPAQ call assigned it.
    ''' </summary>
    Public Function CreaConnection(ByVal RUTADATOS As String, ByRef sTipoSystem As String)

        If sTipoSystem = "AdminPAQ" Then

            ' On this path RUTADATOS is the folder of the FoxPro tables and becomes the Data
            ' Source.
            ODBConnection = New OleDbConnection("Provider=VFPOLEDB.1;Data Source=" & RUTADATOS & ";mode=share deny Read;BackGroudFetch=Yes")
        Else

            ' Example: sInstancia "SRV\SQL", RUTADATOS "adEmpresa" and sUsuario "usr" give "Data
            ' Source=SRV\SQL;Initial Catalog=adEmpresa;User Id=usr;Password=…". Both connections
            ' get the same string but are separate objects.
            SQLConnection = New SqlConnection("Data Source=" & sInstancia & ";Initial Catalog=" & RUTADATOS & ";User Id=" & sUsuario & ";Password=" & sPassword)

            SQLConnection2 = New SqlConnection("Data Source=" & sInstancia & ";Initial Catalog=" & RUTADATOS & ";User Id=" & sUsuario & ";Password=" & sPassword)
        End If

        ' Keeps the last data folder or catalog name, whichever system was chosen.
        ruta = RUTADATOS

        Return ODBConnection

    End Function

    ''' <summary>
    ''' Returns Nothing until CreaConnection has run with "AdminPAQ".
    ''' </summary>
    Public ReadOnly Property getConnection() As OleDbConnection
        Get
            Return ODBConnection
        End Get
    End Property

    Public ReadOnly Property getConnectionSQL() As SqlConnection
        Get
            Return SQLConnection
        End Get
    End Property

    Public ReadOnly Property getConnectionSQL2() As SqlConnection
        Get
            Return SQLConnection2
        End Get
    End Property

    ''' <summary>
    ''' Returns the same list instance as lDatosComp, so changes made through either name are
    ''' shared.
    ''' </summary>
    Public ReadOnly Property _lDatosComp() As List(Of ClsCompMRP)
        Get
            Return lDatosComp
        End Get
    End Property

    Public Declare Function GetPrivateProfileSection Lib "kernel32" Alias "GetPrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Declare Function GetPrivateProfileSectionNames Lib "kernel32" Alias "GetPrivateProfileSectionNamesA" (ByVal lpszReturnBuffer As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' ANSI entry point. lpReturnedString must be a preallocated string of at least nSize
    ''' characters, and the result is the number of characters copied.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Overload with an Integer key: passing 0 sends a null key name, for which Windows copies all
    ''' key names of the section, each ending in a null character.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As Integer, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public tipoMovimiento As String
    Public ruta As String

    Public Declare Auto Function SetProcessWorkingSetSize Lib "kernel32.dll" Alias "SetProcessWorkingSetSize" (ByVal procHandle As IntPtr, ByVal min As Integer, ByVal max As Integer) As Boolean

    Public Class clsCapas
        Private s_NumeroLote As String
        Private s_FechaCaducidad As String
        Private s_FechaFabricacion As String
        Private s_Pedimento As String
        Private s_Aduana As String
        Private s_FechaPedimento As String
        Private s_CodigoP As String
        Private s_CodigoA As String
        Private d_TipoCambio As Double
        Private d_Unidades As Double
        Private i_IdCapas As Integer
        Private s_OrdProd As String
        Private s_CostoCapa As Double
        Private s_FolioDoc As String

        Public Property sNumeroLote() As String
            Get
                Return s_NumeroLote
            End Get
            Set(ByVal value As String)
                s_NumeroLote = value
            End Set
        End Property

        Public Property sFechaCaducidad() As String
            Get
                Return s_FechaCaducidad
            End Get
            Set(ByVal value As String)
                s_FechaCaducidad = value
            End Set
        End Property

        Public Property sFechaFabricacion() As String
            Get
                Return s_FechaFabricacion
            End Get
            Set(ByVal value As String)
                s_FechaFabricacion = value
            End Set
        End Property

        Public Property sPedimento() As String
            Get
                Return s_Pedimento
            End Get
            Set(ByVal value As String)
                s_Pedimento = value
            End Set
        End Property

        Public Property sAduana() As String
            Get
                Return s_Aduana
            End Get
            Set(ByVal value As String)
                s_Aduana = value
            End Set
        End Property

        Public Property sFechaPedimento() As String
            Get
                Return s_FechaPedimento
            End Get
            Set(ByVal value As String)
                s_FechaPedimento = value
            End Set
        End Property

        ''' <summary>
        ''' Accepts any object and stores it as text through CStr, so the getter returns that
        ''' string.
        ''' </summary>
        Public Property sCodigoP() As Object
            Get
                Return s_CodigoP
            End Get
            Set(ByVal value As Object)
                s_CodigoP = CStr(value)
            End Set
        End Property

        Public Property sCodigoA() As Object
            Get
                Return s_CodigoA
            End Get
            Set(ByVal value As Object)
                s_CodigoA = CStr(value)
            End Set
        End Property

        Public Property dTipoCambio() As Double
            Get
                Return d_TipoCambio
            End Get
            Set(ByVal value As Double)
                d_TipoCambio = value
            End Set
        End Property

        Public Property dUnidades() As Double
            Get
                Return d_Unidades
            End Get
            Set(ByVal value As Double)
                d_Unidades = value
            End Set
        End Property

        Public Property iIdCapas() As Integer
            Get
                Return i_IdCapas
            End Get
            Set(ByVal value As Integer)
                i_IdCapas = value
            End Set
        End Property

        Public Property sOrdProd() As String
            Get
                Return s_OrdProd
            End Get
            Set(ByVal value As String)
                s_OrdProd = value
            End Set
        End Property

        ''' <summary>
        ''' The cost is stored as a Double but exchanged as text. Setting "12.5" stores 12.5 through
        ''' CDbl under the current culture, and a non-numeric or empty string throws
        ''' InvalidCastException.
        ''' </summary>
        Public Property sCostoCapa() As String
            Get
                Return CStr(s_CostoCapa)
            End Get
            Set(ByVal value As String)
                s_CostoCapa = CDbl(value)
            End Set
        End Property

        Public Property sFolioDoc() As String
            Get
                Return s_FolioDoc
            End Get
            Set(ByVal value As String)
                s_FolioDoc = value
            End Set
        End Property
    End Class

    Public iDecimalesUnidades As Integer
    Public iDecimalesPrecioVenta As Integer
    Public iDecimalesCostos As Integer
    Public iDecimalesTipoCambio As Integer
    Public bIniciaSDK As Byte = 0
    ''' <summary>
    ''' Fixed default path of an INI file used for the SDK connection.
    ''' </summary>
    Public rutaSDkPRO As String = "C:\Program Files (x86)\Compac\ComercialSP\DB.INI"
    Public sVersion As String = "Versión 3.1.0"
    Public sFecha As String = "02.05.2019"
    Public sFolio As String = "0"
    Public sTipo As String
    Public bErrorRep As Byte = 0

    Public bDevolucion As Byte = 0
    Public sTextoF3 As String = Nothing
    Public iIdMov As Integer
    Public iIdEmpresa As Integer
    Public sBaseDatos As String

    ' BuscaF3 arguments of the sales search: the default placement, and no table of the caller's.
    Public Const MODULO_VENTAS As Byte = 0
    Public Const CAMPORETORNO1 As Byte = 0
End Module
End Namespace
