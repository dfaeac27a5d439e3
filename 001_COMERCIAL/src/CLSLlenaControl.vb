Imports System.Runtime.InteropServices

Namespace COMERCIAL
Public Class CLSLlenaControl

    ' Message kinds for Mensaje under the names some forms use: 0 information, 1 alert, 2 error,
    ' 3 loading.
    Public Const cMensajeOK As Short = 0
    Public Const cMensajeSistema As Short = 0
    Public Const cMensajeError As Short = 2
    Public Const cMensajeActivo As Short = 3
    Public Const OK As Short = 0
    Public Const Information As Short = 0
    Public Const Complete As Short = 0
    Public Const TipoMensaje As Short = 0
    Public Const TipoError As Short = 2

    Private clsMiDataSet As CLSdevuelveDts
    Private IDate As Date

    ''' <summary>
    ''' The API allocates the buffer it returns in BufferPtr, and that buffer must be released with
    ''' NetApiBufferFree.
    ''' </summary>
    Private Declare Unicode Function NetRemoteTOD Lib "netapi32" (<MarshalAs(UnmanagedType.LPWStr)> ByVal ServerName As String, ByRef BufferPtr As IntPtr) As Integer
    Private Declare Function NetApiBufferFree Lib "netapi32" (ByVal Buffer As IntPtr) As Integer

    Public Sub New()
        Try
            clsMiDataSet = New CLSdevuelveDts
        Catch ex As Exception
            ' If creation fails, the message is shown and clsMiDataSet stays Nothing, so methods
            ' that use it throw NullReferenceException later.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Devuelve la fecha registrada cuando se autorizo el proceso
    ''' </summary>
    Public ReadOnly Property CurrentTime() As Date
        Get
            ' This is the same field as Autorizationdate. It stays Date.MinValue until
            ' AutorizaProceso succeeds or the setter is used.
            Return Me.IDate
        End Get
    End Property
    ''' <summary>
    ''' Conserva el valor de la fecha del sistema cuando se autorizo el proceso
    ''' </summary>
    Public Property Autorizationdate() As Date
        Get
            Return Me.IDate
        End Get
        Set(ByVal value As Date)
            Me.IDate = value
        End Set
    End Property
    ''' <summary>
    ''' Limpia las filas  de un grid en perdida referencia sobre la creada
    ''' </summary>
    ''' <param name="grdNombre">El grid que se quiera limpiar</param>

    Public Sub LimpiaGrid(ByVal grdNombre As DataGridView, ByVal dttEnlazadoGrid As DataTable)
        ' An empty table leaves the grid as it is. A row count above 32767 overflows Short and
        ' raises OverflowException.
        Dim nFilas As Short = dttEnlazadoGrid.Rows.Count
        If nFilas >= 1 Then
            ' Clone copies the columns but no rows, so the grid keeps its layout and shows
            ' nothing, while the bound table itself is left intact.
            Dim dtt As DataTable = dttEnlazadoGrid.Clone
            grdNombre.DataSource = dtt

        End If
    End Sub
    ''' <summary>
    ''' Enlaza el dataset al grid y al navegador de datos BindingSource
    ''' </summary>
    ''' <param name="GridClase">El grid a enlazar</param>
    ''' <param name="bs">El navegador BindingSource</param>
    Public Sub llenarGrid(ByVal GridClase As DataGridView, ByVal bs As BindingSource)
        GridClase.DataSource = bs
    End Sub
    Public Sub TrimDataGridView(ByRef miDataGrid As DataGridView)
        Try

            ' Rows 1 to Count-2 and columns 1 to Count-9 are visited, so row 0, column 0, the last
            ' row and the last eight columns are left as they are. An error is shown in a message
            ' box and ends the pass.
            For i As Integer = 1 To miDataGrid.Rows.Count - 2
                For j As Integer = 1 To miDataGrid.Columns.Count - 9
                    If IsDBNull(miDataGrid.Rows.Item(i).Cells(j).Value) = 0 Then
                        If miDataGrid.Rows.Item(i).Cells(j).ValueType.ToString = "System.String" Then
                            miDataGrid.Rows.Item(i).Cells(j).Value = Trim(miDataGrid.Rows.Item(i).Cells(j).Value)
                        End If
                        If miDataGrid.Rows.Item(i).Cells(j).ValueType.ToString = "System.DateTime" Then
                            If miDataGrid.Rows.Item(i).Cells(j).Value = "30/12/1899" Then
                                miDataGrid.Rows.Item(i).Cells(j).Value = ""
                            End If
                        End If
                    End If
                Next

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Da estilos a un grid
    ''' </summary>
    ''' <param name="GridClase">El grid para editarlo</param>
    Public Sub editaGrid(ByVal GridClase As DataGridView, ByVal estilo As DataGridViewEditingControlShowingEventArgs)
        ' DirectCast throws InvalidCastException when the editing control is not a text box, so
        ' call this only for text box columns.
        Dim edicion As DataGridViewTextBoxEditingControl = DirectCast(estilo.Control, DataGridViewTextBoxEditingControl)
        edicion.BorderStyle = BorderStyle.None
        Dim colEstilo As DataGridViewCellStyle = estilo.CellStyle
    End Sub
    ''' <summary>
    ''' Se utiliza para llenar items y celdas de un combo ubicado en un gridview
    ''' </summary>
    ''' <param name="columna"> Es el objeto del Grid</param>
    ''' <param name="campo">Es el nombre exacto del campo a llenar</param>
    ''' <param name="tabla">Es el nombre de la tabla donde se encuentran los datos</param>
    ''' <param name="condicion">Es opcional por si se requiere algun filtro a la consulta</param>
    Public Sub llenaComboGrid(ByVal columna As DataGridViewComboBoxColumn, ByVal campo As String, ByVal tabla As String, ByVal condicion As String)
        Dim ds As DataSet = clsMiDataSet.DevuelveDTS(campo, tabla, condicion, 0)
        Dim dt As DataTable = ds.Tables(0)
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            ' Items are appended without clearing, so a second call adds duplicates. Only the
            ' first column is used, and its values are trimmed.
            columna.Items.Add(Trim(dt.Rows(i).Item(0).ToString()))
        Next
    End Sub
    ''' <summary>
    ''' Llena un combo de la forma formulada, con la consulta propuesta
    ''' </summary>
    ''' <param name="combo">ComboBox a ser llenado</param>
    ''' <param name="campo">Columna a ser desplegada al usuario</param>
    ''' <param name="tabla">Tabla de origen de los datos</param>
    Public Sub llenaCombo(ByVal combo As ComboBox, ByVal campo As String, ByVal tabla As String, ByVal condicion As String)
        Dim ds As DataSet = clsMiDataSet.DevuelveDTS(campo, tabla, condicion, 0)
        combo.DataSource = ds.Tables(0)
    End Sub
    Public Sub llenalisbox(ByVal list As ListBox, ByVal campo As String, ByVal tabla As String, ByVal condicion As String)
        Dim ds As DataSet = clsMiDataSet.DevuelveDTS(campo, tabla, condicion, 0)
        list.DataSource = ds.Tables(0)
    End Sub
    ' limpia un combo enlazado con dataTable
    Public Sub LimpiaCombo(ByVal cboNombre As ComboBox, ByVal dttEnlazadoCombo As DataTable)
        Dim nFilas As Short = dttEnlazadoCombo.Rows.Count
        If nFilas >= 1 Then
            ' Clone copies the schema without rows, so the combo empties while the bound table
            ' stays intact. An empty table leaves the combo as it is.
            Dim dtt As DataTable = dttEnlazadoCombo.Clone
            cboNombre.DataSource = dtt
        End If
    End Sub

    ''' <summary>
    ''' Se utiliza para limitar el tamaño del texto de un textbox
    ''' </summary>
    ''' <param name="caracter">Es la tecla pulsada por el usuario</param>
    ''' <param name="Control">Es el objeto txt a ser validado</param>
    ''' <param name="Longitud">Es el numero maximo de caracteres</param>
    ''' <remarks>Utilizar en el evento KeyPress del textbox a validar</remarks>
    Public Sub Letras(ByVal caracter As KeyPressEventArgs, ByVal Control As TextBox, Optional ByVal Longitud As Integer = 32767)
        Try
            If caracter.KeyChar = Chr(13) Then
                SendKeys.Send("{TAB}")
            End If
            If caracter.KeyChar = Chr(8) Then
                ' Backspace is left to the box, which deletes the character before the caret itself.
            Else
                ' When all the text is selected, the box is emptied first, so typing replaces the
                ' text instead of being blocked by its length.
                If Control.SelectedText = Control.Text Then
                    Control.Clear()
                End If
                ' Once the text reaches Longitud, every key except backspace is refused.
                If Len(Control.Text) >= Longitud Then ' condicional para validar los caracteres que introduzca el usuario
                    caracter.Handled = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Se utiliza para limitar el tamaño del texto de un textbox,
    ''' solo admite numeros, no acepta letras
    ''' </summary>
    ''' <param name="numero">Es la tecla pulsada por el usuario</param>
    ''' <param name="Control">Es el objeto txt a ser validado</param>
    ''' <param name="Longitud">Es el numero maximo de caracteres</param>
    ''' <param name="nDecimales">Es la presicion de decimales a admitir</param>
    ''' <remarks>Utilizar en el evento KeyPress del textbox a validar</remarks>
    Public Sub numeros(ByVal numero As KeyPressEventArgs, ByVal Control As TextBox, Optional ByVal Longitud As Integer = 32767, Optional ByVal nDecimales As Integer = 0)
        Try
            If numero.KeyChar = Chr(8) Then
            Else
                If numero.KeyChar = Chr(13) Then
                    ' Enter is swallowed and turned into a Tab, so focus moves to the next
                    ' control.
                    numero.Handled = True
                    SendKeys.Send("{TAB}")
                End If
                ' When all the text is selected, the box is emptied first, so the new key is
                ' checked against an empty text and not the old one.
                If Control.SelectedText = Control.Text Then
                    Control.Clear()
                End If
                ' A length of 0 sets no limit on the text (the callers give only the decimals).
                If Longitud > 0 And Len(Control.Text) > Longitud Then ' condicional para validar los caracteres que introduzca el usuario
                    numero.Handled = True
                ElseIf InStr("0123456789." & Chr(8), numero.KeyChar) = 0 Then ' condicional para validar los números
                    numero.Handled = True
                ElseIf numero.KeyChar = "." Then ' condicion que valida existencia de punto
                    ' Only one point is accepted.
                    If InStr(Control.Text, ".") > 0 Then
                        numero.Handled = True
                    End If
                Else
                    Dim cadEnteros As String = ""
                    Dim cadDecimal As String = ""
                    ' The digits allowed before the point are Longitud minus the point and the
                    ' decimals. For example, Longitud 8 with 2 decimals allows 5.
                    Dim slimit As Short = Longitud - (nDecimales + 1)

                    If Control.Text <> "" Then
                        Dim cad As String() = Control.Text.Split(".")

                        If cad.Length = 1 Then
                            cadEnteros = CStr(cad.GetValue(0))
                        Else
                            cadEnteros = CStr(cad.GetValue(0))
                            cadDecimal = CStr(cad.GetValue(1))
                        End If

                        ' A full integer part blocks more digits only while no point has been
                        ' typed. After the point, only the decimal part is checked.
                        If cadEnteros.Length = slimit Then
                            If InStr(Control.Text, ".") = 0 Then
                                numero.Handled = True
                            End If
                        End If
                        ' With nDecimales 0 the decimal part has no limit here.
                        If cadDecimal.Length = nDecimales And nDecimales > 0 Then
                            numero.Handled = True
                        End If
                    End If
                End If

            End If

            If Control.Text = "" And CStr(numero.KeyChar) = "" Then
                Control.Text = "0"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub formulas(ByVal numero As KeyPressEventArgs, ByVal Control As TextBox)
        Try

            If numero.KeyChar = Chr(8) Then
            Else
                If numero.KeyChar = Chr(13) Then
                    numero.Handled = True
                    SendKeys.Send("{TAB}")
                End If
                If Control.SelectedText = Control.Text Then
                    Control.Clear()
                End If
                ' Accepts digits, the point, parentheses and the four operators. There is no
                ' length limit.
                If InStr("0123456789.()/*-+" & Chr(8), numero.KeyChar) = 0 Then ' condicional para validar los números
                    numero.Handled = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub Enteros(ByVal numero As KeyPressEventArgs, ByVal Control As TextBox, Optional ByVal Longitud As Integer = 32767)
        Try

            If numero.KeyChar = Chr(13) Then
                SendKeys.Send("{TAB}")
            End If
            If numero.KeyChar = Chr(8) Then
            Else
                If Control.SelectedText = Control.Text Then
                    Control.Clear()
                End If
                If Len(Control.Text) >= Longitud Then ' condicional para validar los caracteres que introduzca el usuario
                    numero.Handled = True
                Else
                    ' Only digits pass. Any other key is replaced by Chr(0) instead of being
                    ' marked handled.
                    If InStr("0123456789" & Chr(8), numero.KeyChar) = 0 Then
                        ' condicional para validar los números
                        numero.KeyChar = Chr(0)
                    End If
                End If
            End If
            If Control.Text = "" And CStr(numero.KeyChar) = "" Then
                Control.Text = "0"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Inhabilita o Habilita los campos de texto dentro de un formulario.
    ''' </summary>
    ''' <param name="frm">El formulario en contexto</param>
    ''' <param name="valor">True para Habilitar, False para inhabilitar</param>
    Public Sub limpiarControl(ByVal frm As Form, Optional ByVal valor As Boolean = True)
        ' Only text boxes placed directly in a top-level GroupBox or Panel are reached. Text boxes
        ' on the form itself, or nested deeper, are left untouched.
        For Each ctl As Control In frm.Controls ' Se evalua todos los controles del formulario
            ' Busca contendores dentro de los formularios.
            If TypeOf ctl Is System.Windows.Forms.GroupBox Or TypeOf ctl Is Panel Then
                For Each objeto As Control In ctl.Controls
                    If TypeOf objeto Is System.Windows.Forms.TextBox Then
                        DirectCast(objeto, TextBox).Text = ""
                        DirectCast(objeto, TextBox).Enabled = valor
                    End If
                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Genera un identificador unico a partir de la fecha y hora del servidor
    ''' </summary>
    Public Function IdentUnico() As String
        Dim sIdent As String
        ' The id follows the server clock when FechaServer can reach it, and the local clock
        ' otherwise.
        Dim fecha As Date = FechaServer()
        ' The parts are joined as decimal text, with no padding or separators, before being passed
        ' to Hex.
        sIdent = Hex(fecha.Day & Month(fecha) & Year(fecha) & Hour(fecha) & Minute(fecha) & Second(fecha) & fecha.Millisecond)
        Return sIdent
    End Function

    ''' <summary>
    ''' Obtiene la fecha y hora del servidor indicado
    ''' </summary>
    ''' <param name="strServerName">Nombre o direccion del servidor</param>
    Public Function GetNetRemoteTOD(ByVal strServerName As String) As Date
        Dim ptodi As IntPtr
        Try
            Dim iRet As Integer
            Dim todi As TIME_OF_DAY_INFO
            Dim dDate As Date = Date.MinValue
            ' The server name is passed with an explicit terminating null character.
            strServerName &= vbNullChar
            iRet = NetRemoteTOD(strServerName, ptodi)
            ' Zero is the success code. On any other code the result stays Date.MinValue, which
            ' FechaServer treats as a failed read.
            If iRet = 0 Then
                todi = CType(Marshal.PtrToStructure(ptodi, GetType(TIME_OF_DAY_INFO)), TIME_OF_DAY_INFO)
                ' PtrToStructure has already copied the data into todi, so the API buffer can be
                ' freed before the fields are used.
                NetApiBufferFree(ptodi)
                ' The zone offset in minutes is subtracted from the minutes, and the TimeSpan
                ' carries the result into the hours and the day. For example, 18:30 with an offset
                ' of 360 gives 12:30 the same day, and 02:00 with an offset of 360 gives 20:00 the
                ' day before.
                dDate = DateSerial(todi.tod_year, todi.tod_month, todi.tod_day).Add(New TimeSpan(todi.tod_hours, todi.tod_mins - todi.tod_timezone, todi.tod_secs))
            End If
            ' A swallowed exception leaves the return value at its default, Date.MinValue, so
            ' callers see the same result as for a failed call.
            GetNetRemoteTOD = dDate
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Devuelve la fecha del servidor SQL configurado, o la fecha local si no esta disponible
    ''' </summary>
    Public Function FechaServer() As Date
        Try
            Dim clsMantto As New ClsManttoTablas
            Dim dFecha As Date = Now
            Dim sServidor As String
            ' The server address is kept in row ident 2, ctipodoc 5001 of tblconceptostk. An empty
            ' row is inserted when it is missing, so the read below always finds a row.
            If clsMiDataSet.DevuelveBand("clave", "tblconceptostk", "WHERE ident = 2 AND ctipodoc = 5001") = 0 Then
                clsMantto.operacion("INSERT INTO tblconceptostk VALUES( 2, '', 'Dirección del Servidor SQL Server', 'Admin', 5001, 0)")
            End If
            sServidor = Trim(clsMiDataSet.DevuelveValor("clave", "tblconceptostk", "WHERE ident = 2 AND ctipodoc = 5001", "S"))
            ' The remote clock is queried only when a server name is set and IsConected is on.
            ' Otherwise the local clock is used.
            If sServidor <> "" And My.Settings.IsConected Then
                Dim dRemota As Date = Date.MinValue
                dRemota = GetNetRemoteTOD(sServidor)
                If dRemota <> Date.MinValue Then
                    dFecha = dRemota
                Else
                    ' A failed remote read turns IsConected off, so later calls use the local
                    ' clock without trying the network again.
                    My.Settings.IsConected = False
                End If
            Else
                dFecha = Now
            End If
            FechaServer = dFecha
        Catch ex As Exception
            ' On an exception the message is shown and the function returns its default,
            ' Date.MinValue.
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Muestra un mensaje con su icono segun el tipo indicado
    ''' </summary>
    ''' <param name="lblMsn">Etiqueta donde se muestra el mensaje</param>
    ''' <param name="picMsn">Imagen del tipo de mensaje</param>
    ''' <param name="sMensaje">Texto del mensaje</param>
    ''' <param name="tipoMsn">0 informacion, 1 alerta, 2 error, 3 cargando</param>
    Public Sub Mensaje(ByRef lblMsn As Label, ByRef picMsn As PictureBox, Optional ByVal sMensaje As String = "", Optional ByVal tipoMsn As Short = 0)
        lblMsn.Font = New Font("Arial", 10.0F, FontStyle.Regular)
        ' An empty message clears the text and hides the icon, whatever tipoMsn is.
        If sMensaje = "" Then
            lblMsn.Text = ""
            picMsn.Visible = False
        Else
            ' A tipoMsn outside 0 to 3 shows as information, as 0 does.
            Select Case tipoMsn
                Case 0, Is < 0, Is > 3
                    lblMsn.ForeColor = Color.RoyalBlue
                    lblMsn.Text = sMensaje
                    picMsn.Image = My.Resources.Info
                    picMsn.Visible = True
                Case 1
                    lblMsn.ForeColor = Color.FromArgb(255, 128, 0)
                    lblMsn.Text = sMensaje
                    picMsn.Image = My.Resources.Alert
                    picMsn.Visible = True
                Case 2
                    lblMsn.ForeColor = Color.Red
                    lblMsn.Text = sMensaje
                    picMsn.Image = My.Resources._Error
                    picMsn.Visible = True
                Case 3
                    lblMsn.ForeColor = Color.RoyalBlue
                    lblMsn.Text = sMensaje
                    picMsn.Image = My.Resources.loading
                    picMsn.Visible = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The same message line with an icon of the caller's choosing instead of a kind's.
    ''' </summary>
    Public Sub Mensaje(ByRef lblMsn As Label, ByRef picMsn As PictureBox, ByVal sMensaje As String, ByVal imagen As Image)
        Mensaje(lblMsn, picMsn, sMensaje, 0)
        If sMensaje <> "" Then picMsn.Image = imagen
    End Sub

    ''' <summary>
    ''' Elabora un filtro con los valores separados por comas del concepto o de la cadena indicada
    ''' </summary>
    ''' <param name="identCon">Identificador del concepto, 0 para usar cadenaCond</param>
    ''' <param name="CampoEval">Campo a evaluar en el filtro</param>
    ''' <param name="tipo">Delimitador de los valores</param>
    ''' <param name="cadenaCond">Valores separados por comas</param>
    Public Function ElaboraFiltro(ByVal identCon As Integer, ByVal CampoEval As String, Optional ByVal tipo As String = "", Optional ByVal cadenaCond As String = "") As String
        Dim clsDts As New CLSdevuelveDts
        Dim sValor As String = ""
        Dim sFiltro As String = ""
        Dim sCadena As String = ""
        Dim sResultado As String
        If identCon <> 0 Then
            ' The concept is read from tblconceptostk with ctipodoc 1000. A missing or empty value
            ' returns "0" instead of a filter.
            sCadena = Trim(clsDts.DevuelveValor("RTRIM(LTRIM(clave))", "tblconceptostk", " where ident=" & identCon & " and ctipodoc=1000", "S"))
            If sCadena = "NULL" Or sCadena = "" Then
                sResultado = "0"
                Return sResultado
            End If
        Else
            sCadena = cadenaCond
        End If
        sCadena = Trim(sCadena)
        ' A value is emitted only when a comma follows it, so the list needs a trailing comma, as
        ' obtieneCampos produces. For example, "1,2,3," with field x gives "( x=1 OR  x=2 OR
        ' x=3)". Text after the last comma is not added.
        For i As Integer = 1 To Len(sCadena)
            If Mid(sCadena, i, 1) <> "," Then
                sValor &= Mid(sCadena, i, 1)
            Else
                ' Only a single quote as tipo wraps the values in quotes, and any other tipo
                ' leaves them bare. For example, with "'" the list "A,B," gives "( x='A' OR
                ' x='B')".
                If tipo = "'" Then
                    sFiltro = sFiltro & " " & CampoEval & "=" & tipo & sValor & tipo & " OR "
                    sValor = ""
                Else
                    sFiltro = sFiltro & " " & CampoEval & "=" & sValor & " OR "
                    sValor = ""
                End If
            End If
        Next
        If sFiltro <> "" Then
            ' The 4 characters cut from the end are the trailing " OR ".
            sResultado = "(" & Mid(sFiltro, 1, Len(sFiltro) - 4) & ")"
        Else
            ' With no comma at all, the raw text is returned alone, without the field name.
            sResultado = sValor
        End If
        Return sResultado
    End Function

    ''' <summary>
    ''' Devuelve los valores del campo consultado separados por comas
    ''' </summary>
    Public Function obtieneCampos(ByVal campo As String, ByVal Tabla As String, ByVal condicion As String) As String
        Dim dtCampos As DataTable
        Dim nFilas As Integer = 0
        Dim sCampos As String = ""
        dtCampos = clsMiDataSet.DevuelveDTS(campo, Tabla, condicion, 0).Tables(0)
        nFilas = dtCampos.Rows.Count
        If nFilas >= 1 Then
            For Each fila As DataRow In dtCampos.Rows
                ' Every value is followed by a comma, as in "A,B,", and an empty result gives "".
                ' campo must name a column of the result, because rows are read by that name.
                sCampos = sCampos & fila(campo) & ","
            Next
        End If
        Return sCampos
    End Function

    ''' <summary>
    ''' True locks the form and False unlocks it, the reverse sense of limpiarControl. Only
    ''' top-level controls are set, and their children follow their container.
    ''' </summary>
    Public Sub BloqueaControl(ByVal frm As Form, Optional ByVal valor As Boolean = True)
        Try
            For Each ctl As Control In frm.Controls ' Se evalua todos los controles del formulario
                ' pnlMsg stays enabled while the rest of the form is locked.
                If ctl.Name <> "pnlMsg" Then
                    If valor = False Then
                        ctl.Enabled = True
                    Else
                        ctl.Enabled = False
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

        ' Errors while setting controls are ignored, and the control box is still updated. Hiding
        ' it while locked removes the title-bar buttons, including close.
        If valor = False Then
            frm.ControlBox = True
        Else
            frm.ControlBox = False
        End If
    End Sub
    ''' <summary>
    ''' Se utiliza para generar cadenas a una longitud deseada completando con ceros a la izquierda de la cadena que se envie
    ''' </summary>
    ''' <param name="AgregaCeros">Contiene una cadena que es parametro de entrada y minimo por el cual se generara la cadena de regreso</param>
    ''' <param name="longCadena">Es la longitud que se requiere a la salida de la funcion</param>
    ''' <returns>La funcion devuelve una cadena de la longitud requerida completada con zeros a la izquierda</returns>
    Public Function agregaCerosF(ByRef AgregaCeros As String, ByRef longCadena As Short) As String
        ' Pads on the left up to longCadena, and longer text is returned unchanged. For example,
        ' "42" with 5 gives "00042". Because AgregaCeros is ByRef, the caller's variable is padded
        ' too.
        For i As Object = (AgregaCeros.Length + 1) To longCadena Step 1
            AgregaCeros = "0" & AgregaCeros
        Next
        Return AgregaCeros
    End Function
    ''' <summary>
    ''' Verifica la autorizacion del proceso cuya clave se recibe en 'a'.
    ''' Devuelve 3 si la clave esta vacia, 1 si no existe, 2 si su valor no es positivo,
    ''' 0 si el proceso esta autorizado y -1 si no lo esta
    ''' </summary>
    Public Function AutorizaProceso(ByRef a As String, Optional ByRef NumProc As Integer = 1) As Integer
        Dim n As Integer
        If a = "" Then
            Return 3
        Else
            Dim rutaEmp As String = FrmPrincipal.PRutaEmpresa
            Dim bd As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' For AdminPAQ the database is the folder that holds the company path, so
                ' "C:\Datos\Emp1" gives "C:\Datos". A path with no backslash makes LastIndexOf
                ' return -1, and Mid then throws.
                bd = Mid(rutaEmp, 1, rutaEmp.LastIndexOf("\"))
            Else
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    bd = "CompacWAdmin"
                Else
                    bd = OdbConnection.sBaseDatos
                End If
            End If
            ' The key is looked up in another database, so the connection is switched for this one
            ' query and set back to the company path right after it. Callers expect the company
            ' connection when this returns.
            OdbConnection.CreaConnection(bd, OdbConnection.sTipoSistema)
            ' Single quotes in the key are doubled so the key stays inside the SQL literal.
            Dim nValor As String = clsMiDataSet.DevuelveValor("autoproces", "tbl00001tk", "WHERE clave='" & Replace(a, "'", "''") & "'", "S")
            OdbConnection.CreaConnection(rutaEmp, OdbConnection.sTipoSistema)
            ' The text "NULL" from the lookup maps to result 1.
            If nValor = "NULL" Then
                Return 1
            Else

                ' A process counts as authorized when its stored value, taken modulo twice
                ' NumProc, is below NumProc. For example, NumProc 3 gives 6: a stored value of 8
                ' leaves 2, so 0 is returned, and a value of 10 leaves 4, so -1 is returned.
                Dim totProc As Integer = NumProc * 2

                ' A stored value that is not numeric makes CInt throw.
                n = CInt(nValor)
                If n > 0 Then

                    ' With NumProc 0 the divisor is 0, and the integer Mod raises
                    ' DivideByZeroException, which is not caught here.
                    totProc = n Mod totProc

                    If totProc < NumProc Then
                        ' Only a successful check records the time read by CurrentTime and
                        ' Autorizationdate. Every other result leaves the previous value.
                        IDate = Now()
                        Return 0
                    Else
                        Return -1
                    End If
                Else
                    Return 2
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Se utiliza para llenar columnas de un grid en forma dinamica de las columnas que se ingresan en la 
    ''' tabla correspondiente.
    ''' </summary>
    ''' <param name="doctoGrid">Se identifica como parametro un gridview de un objeto ya creado</param>
    ''' <param name="sConcepCodigo">Es la clave del concepto para hacer la consulta en los campos de la tabla correspondiente</param>
    Public Sub llenarColumnaConceptos(ByRef doctoGrid As DataGridView, ByRef sConcepCodigo As String)
        Dim clsMiDataSet As New CLSdevuelveDts
        ' The concept code has its single quotes doubled. The query must return at least one row,
        ' because Rows(0) is read for every column and an empty result throws.
        Dim dt As DataTable = clsMiDataSet.DevuelveDTS("CANCHOCO01,CANCHONO01,CANCHOCO02,CANCHOIM01,CANCHOPO01,CANCHOUN01,CANCHORE01,CANCHOFE01,CANCHOTE01,CUSANOMB03,CUSAALMA01,4 as CANTIDAD,3 as UNIDAD,CUSAEXIS01,CUSAPRECIO,CUSACOST01,CUSANETO,CUSAPORC06,CUSADESC01,CUSAPORC07,CUSADESC02,CUSAPORC08,CUSADESC03,CUSAPORC09,CUSADESC04,CUSAPORC10,CUSADESC05,CUSAPORC01,CUSAIMPU01,CUSAPORC02,CUSAIMPU02,CUSAPORC03,CUSAIMPU03,CUSAPORC04,CUSARETE01,CUSAPORC05,CUSARETE02,CUSATOTAL,CUSAREFE01,CUSATEXT01,CUSATEXT02,CUSATEXT03,CUSAFECH03,CUSAIMPO01,CUSAIMPO02,CUSAIMPO03,CUSAIMPO04,CUSAOBSE01", "mgw10006", "WHERE ccodigoc01='" & Replace(sConcepCodigo, "'", "''") & "'", 1).Tables(0)
        ' Headers are read by position in this field list: 0-4 discounts, 5-7 taxes, 8-9
        ' retentions, 10-12 extra texts, 13 the extra date and 14-17 extra amounts. Reordering the
        ' list changes the headers.
        Dim dt2 As DataTable = clsMiDataSet.DevuelveDTS("Cnombred01,Cnombred02,Cnombred03,Cnombred04,Cnombred05,Cnombrei01,Cnombrei02,Cnombrei03,Cnombrer01,Cnombrer02,cmovtexex1,cmovtexex2,cmovtexex3,cmovfecex1,Cmovimpex1,Cmovimpex2,Cmovimpex3,Cmovimpex4", "mgw10000", "", 9).Tables(0)
        ' Existing columns are removed, so a repeated call rebuilds the grid instead of appending
        ' to it.
        doctoGrid.Columns.Clear()
        Dim NombreColum As String = Nothing
        For i As Integer = 0 To dt.Columns.Count - 3 ' para obtener el numero de columnas a generar, en caso de que se represente una tabla de más de una columna  
            Dim newColum As DataGridViewColumn
            newColum = New DataGridViewTextBoxColumn
            If i = 0 Then
                newColum.HeaderText = "Código"
                ' Widths come from the configuration row as text and are converted on assignment,
                ' so a non-numeric value throws.
                newColum.Width = dt.Rows(0)("CANCHOCO01").ToString
                newColum.Name = "Ccodigo"
                doctoGrid.Columns.Add(newColum)
            Else
                If dt.Rows(0)(i).ToString >= 1.0 Then
                    If dt.Rows(0)(i).ToString > 0 Then
                        newColum.Visible = False
                    Else
                        newColum.Visible = True
                    End If
                    If dt.Rows(0)(i).ToString = 3 Then
                        newColum.ReadOnly = True
                    ElseIf CInt(dt.Rows(0)(i)) = 1 Then
                        newColum.ReadOnly = True
                    End If
                    ' Each Case value is a position in the first query's field list. The
                    ' percentage column and the amount column of each discount, tax or retention
                    ' share one label, and the percentage one gets a "%" prefix.
                    Select Case i
                        Case 0
                            NombreColum = "Nombre"
                            newColum.Width = dt.Rows(0)("CANCHONO01").ToString()
                            newColum.Name = "Cnombre"
                        Case 1
                            NombreColum = "Almacén"
                            newColum.Width = dt.Rows(0)("CUSAALMA01").ToString()
                            newColum.Name = "Calmacen"
                        Case 2
                            NombreColum = "Cantidad"
                            newColum.Width = dt.Rows(0)("CUSANOMB03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Ccantidad"
                        Case 3
                            NombreColum = "Unidad"
                            newColum.Width = dt.Rows(0)("CANCHOIM01").ToString()
                            newColum.Name = "Cunidad"
                        Case 4
                            NombreColum = "Existencia"
                            newColum.Width = dt.Rows(0)("CUSAEXIS01").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cexistencia"
                        Case 5
                            NombreColum = "Precio"
                            newColum.Width = dt.Rows(0)("CANCHOTE01").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cprecio"
                        Case 6
                            NombreColum = "Costo"
                            newColum.Width = dt.Rows(0)("CANCHOTE01").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Ccosto"
                        Case 7
                            NombreColum = "NETO"
                            newColum.Width = dt.Rows(0)("CUSANOMB03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cneto"
                        Case 8
                            NombreColum = dt2.Rows(0)(0).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSAPORC06").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporDesc1"
                        Case 9
                            NombreColum = dt2.Rows(0)(0).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSADESC01").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cdesc1"
                        Case 10
                            NombreColum = dt2.Rows(0)(1).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSAPORC07").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporDesc2"
                        Case 11
                            NombreColum = dt2.Rows(0)(1).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSADESC02").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cdesc2"
                        Case 12
                            NombreColum = dt2.Rows(0)(2).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSANOMB03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporDesc3"
                        Case 13
                            NombreColum = dt2.Rows(0)(2).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSADESC03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cdesc3"
                        Case 14
                            NombreColum = dt2.Rows(0)(3).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSANOMB03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporDesc4"
                        Case 15
                            NombreColum = dt2.Rows(0)(3).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSADESC04").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cdesc4"
                        Case 16
                            NombreColum = dt2.Rows(0)(4).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSANOMB03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporDesc5"
                        Case 17
                            NombreColum = dt2.Rows(0)(4).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSADESC05").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cdesc5"
                        Case 18
                            NombreColum = dt2.Rows(0)(5).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSANOMB03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporImpueto1"
                        Case 19
                            NombreColum = dt2.Rows(0)(5).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSAIMPU01").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "Cimpuesto1"
                        Case 20
                            NombreColum = dt2.Rows(0)(6).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSAPORC02").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporImpuesto2"
                        Case 21
                            NombreColum = dt2.Rows(0)(6).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSAIMPU02").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cimpuesto2"
                        Case 22
                            NombreColum = dt2.Rows(0)(7).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSAPORC03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporImpuesto3"
                        Case 23
                            NombreColum = dt2.Rows(0)(7).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSAIMPU03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cimpuesto3"
                        Case 24
                            NombreColum = dt2.Rows(0)(8).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSAPORC04").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporRetencion1"
                        Case 25
                            NombreColum = dt2.Rows(0)(8).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSARETE01").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cretencion1"
                        Case 26
                            NombreColum = dt2.Rows(0)(9).ToString.Trim()
                            NombreColum = "%" & NombreColum
                            newColum.Width = dt.Rows(0)("CUSAPORC05").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CporRetencion2"
                        Case 27
                            NombreColum = dt2.Rows(0)(9).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSARETE02").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "Cretencion2"
                        Case 28
                            NombreColum = "Total"
                            newColum.Width = dt.Rows(0)("CUSATOTAL").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                            newColum.Name = "Ctotal"
                        Case 29
                            NombreColum = "Referencia"
                            newColum.Width = dt.Rows(0)("CUSAREFE01").ToString()
                            newColum.Name = "Creferencia"
                        Case 30
                            NombreColum = dt2.Rows(0)(10).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSATEXT01").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CtextoExt1"
                        Case 31
                            NombreColum = dt2.Rows(0)(11).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSATEXT02").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                            newColum.Name = "CtextoExt2"
                        Case 32
                            NombreColum = dt2.Rows(0)(12).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSATEXT03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                            newColum.Name = "CtextoExt3"
                        Case 33
                            NombreColum = dt2.Rows(0)(13).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSAFECH03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "CfechaExt"
                        Case 34
                            NombreColum = dt2.Rows(0)(14).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSAIMPO01").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "CimporteExt1"
                        Case 35
                            NombreColum = dt2.Rows(0)(15).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSAIMPO02").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            newColum.Name = "CimporteExt2"
                        Case 36
                            NombreColum = dt2.Rows(0)(16).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSAIMPO03").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                            newColum.Name = "CimporteExt3"
                        Case 37
                            NombreColum = dt2.Rows(0)(17).ToString.Trim()
                            newColum.Width = dt.Rows(0)("CUSAIMPO04").ToString()
                            newColum.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            newColum.Name = "CimporteExt4"
                        Case 38
                            NombreColum = "Observ."
                            newColum.Width = dt.Rows(0)("CUSAOBSE01").ToString()
                            newColum.Name = "Cobservaciones"

                    End Select
                    newColum.HeaderText = NombreColum
                    doctoGrid.Columns.Add(newColum)
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Field order and Integer widths must match the native layout, because PtrToStructure copies
    ''' the fields in this order. Do not reorder, add or retype fields.
    ''' </summary>
    Public Structure TIME_OF_DAY_INFO
        Public tod_elapsedt As Integer
        Public tod_msecs As Integer
        Public tod_hours As Integer
        Public tod_mins As Integer
        Public tod_secs As Integer
        Public tod_hunds As Integer
        Public tod_timezone As Integer
        Public tod_tinterval As Integer
        Public tod_day As Integer
        Public tod_month As Integer
        Public tod_year As Integer
        Public tod_weekday As Integer
    End Structure
End Class
End Namespace
