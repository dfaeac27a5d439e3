' Gets one image for the caller, either by scanning it through a TWAIN source or by picking an
' existing file, and copies it to a destination built from the constructor's path and file name. A
' scan runs as a message-filter loop: adquirir disables the form and registers it as an
' application message filter, and PreFilterMessage passes each Windows message to the source. On
' transfer, each received bitmap handle goes through imgGuardar to Gdip.imgGdrImg with the
' temporary JPG path. Guardar copies whatever strTmpFile points at (the scan or an imported file)
' and stores the final file name in strNombre, which showdialog1 returns once the modal dialog
' ends.
Imports System.IO
Imports System.Runtime.InteropServices
Imports COMERCIAL.TwainLib
Imports COMERCIAL.GdiPlusLib

Namespace COMERCIAL
Public Class FormD

    Implements IMessageFilter

    ''' <summary>
    ''' True while the form is registered as a message filter; it keeps adquirir from adding the
    ''' filter twice and lets EndingScan remove it exactly once.
    ''' </summary>
    Dim msgfilter As Boolean
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    ''' <summary>
    ''' Bound to this form's window handle in the constructor, so it is only usable once New has
    ''' run.
    ''' </summary>
    Dim tw As Twain
    Dim picnumber As Integer = 1

    ''' <summary>
    ''' Filled by GetPixelInfo from the header of the most recently transferred bitmap.
    ''' </summary>
    Dim bmi_ As BITMAPINFOHEADER
    Dim bmprect As Rectangle

    Friend Declare Function GlobalLock Lib "kernel32.dll" (ByVal handle As IntPtr) As IntPtr
    Friend Declare Function GlobalFree Lib "kernel32.dll" (ByVal handle As IntPtr) As IntPtr
    Friend Declare Function GlobalUnlock Lib "kernel32.dll" (ByVal handle As IntPtr) As Boolean

    ''' <summary>
    ''' Path of the image Guardar will copy: the temporary scan file after a scan, or the user's own
    ''' file after Exportar.
    ''' </summary>
    Public strTmpFile As String
    ''' <summary>
    ''' Keeps the generated temporary path so adquirir can restore strTmpFile after an import and
    ''' Terminar deletes only this file.
    ''' </summary>
    Dim strTmpScan As String
    Public imgStatus As Boolean
    Dim strImagen, strTitulo As String
    Dim intStatus As Integer
    ''' <summary>
    ''' Serves as both input and output: after Exportar it holds the chosen file's extension, which
    ''' Guardar uses; after Guardar it holds the saved file name; Terminar empties it.
    ''' </summary>
    Dim strNombre As String
    Dim isScanner As Integer

    ''' <summary>
    ''' Titulo becomes the caption, and Ruta &amp; Archivo form the destination base path without an
    ''' extension, to which Guardar appends one.
    ''' </summary>
    Public Sub New(ByRef Titulo As String, ByRef Ruta As String, ByRef Archivo As String)

        ' This call is required by windows forms designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        tw = New Twain
        ' Reading Me.Handle here creates the window handle before the form is shown, so the source
        ' can be initialised with it.
        tw.Init(Me.Handle)

        'Genera un archivo aleatoirio
        strTmpFile = ""
        Dim rnd As Random = New Random
        Dim RNumber, pathString As String
        ' Next(100, 9999) yields 100 to 9998, padded to four digits, for example 100 gives "0100"
        ' and the name "0100_prinovio.JPG".
        RNumber = Strings.Right("0000" & rnd.Next(100, 9999), 4)
        ' GetTempPath ends with a directory separator, so the file name is appended directly.
        pathString = System.IO.Path.GetTempPath()
        strTmpFile = pathString & RNumber & "_prinovio.JPG"
        strTmpScan = strTmpFile

        'Recupera la ruta y archivo de la imagen
        strImagen = Ruta & Archivo
        Me.Text = Titulo
        Me.chbPreVista.Checked = False
        Me.chbPreVista.Text = "NO Previsualizar"

    End Sub

    ''' <summary>
    ''' Returns strNombre after the modal loop ends, which is the saved file name after Guardar or
    ''' an empty string after Terminar; no return type is declared, so the result is an Object.
    ''' </summary>
    Public Function showdialog1()
        ShowDialog()
        Return strNombre
    End Function

    ''' <summary>
    ''' Installed only while a scan is running. Messages the TWAIN source does not claim return
    ''' False and go on to the application; the others are consumed after going to the source.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        Dim cmd As TwainCommand = tw.PassMessage(m)
        ' cmd contains the TwainCommand returned by passing the current Windows message 
        ' to the Twain source  
        If cmd = TwainCommand.Not Then
            ' This branch still returns False, so the message also reaches the application after
            ' the scan has been closed.
            If m.HWnd = Nothing And m.Msg = &H7FFF Then
                'trap a no scanner error
                EndingScan()
                tw.CloseSrc()
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se ha encontrado algún escaner instalado.", 3)
            End If
            Return False
        Else
            ' Null is handled here and then matches no case in the Select Case below, so it is
            ' consumed by returning True.
            If cmd = TwainCommand.Null Then
                'trap a cancel here (if the ADF setting is on and the user cancels -
                'sometimes you get a TwainCommand.Null instead of a TwainCommand.Close
                'If ADF is off, you get Close (like you do when scan completes normally)
                EndingScan()
                tw.CloseSrc()
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Escaneo Cancelado", 3)
            End If
            Select Case cmd
                Case TwainCommand.CloseRequest
                    EndingScan()
                    tw.CloseSrc()
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Escaneo Cancelado", 4)
                    'user clicked cancel button on acquire form
                Case TwainCommand.CloseOk
                    EndingScan()
                    tw.CloseSrc()
                Case TwainCommand.DeviceEvent
                Case TwainCommand.TransferReady
                    ' Pictures are taken from the source before the filter is removed and the
                    ' source closed; saving happens afterwards, and every page is given the same
                    ' path, strTmpFile.
                    Dim pics As ArrayList = tw.TransferPictures()
                    EndingScan()
                    tw.CloseSrc()

                    picnumber += 1
                    For i As Integer = 0 To pics.Count - 1
                        imgGuardar(pics(i), strTmpFile)
                    Next
                    ' ImageLocation makes the picture box load the saved file from disk.
                    picImagen.ImageLocation = strTmpFile
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Imagen Adquirida", 6)
            End Select
            Return True
        End If
    End Function

    ''' <summary>
    ''' Does nothing unless the filter is installed, so the several paths in PreFilterMessage that
    ''' call it cannot remove the filter twice or re-enable the form twice.
    ''' </summary>
    Private Sub EndingScan()
        If msgfilter Then
            Application.RemoveMessageFilter(Me)
            msgfilter = False
            Me.Enabled = True
            Me.Activate()
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        tw.Select()
    End Sub

    ''' <summary>
    ''' Deleting the previous scan file first means Guardar's File.Exists check only passes once a
    ''' new scan has been written. The filter is installed before Acquire so the source's messages
    ''' are routed through PreFilterMessage.
    ''' </summary>
    Private Sub adquirir()
        Try
            strTmpFile = strTmpScan
            If strTmpFile > "" Then
                If File.Exists(strTmpFile) Then
                    File.Delete(strTmpFile)
                End If
            End If
            If msgfilter = False Then
                Me.Enabled = False
                msgfilter = True
                Application.AddMessageFilter(Me)
            End If
            tw.Acquire()
        Catch ex As Exception
            MessageBox.Show("Error al Escanear Imagen: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Two destination rules apply. With strNombre empty, as after a scan, the temp file's
    ''' extension is appended and an existing file is overwritten: base "A1" and temp
    ''' "0100_prinovio.JPG" give "A1.JPG". With strNombre set by Exportar to, say, "png", the target
    ''' is "A1.png" and Copy throws if that already exists, which the Catch reports.
    ''' </summary>
    Private Sub Guardar(ByVal intStatus As Integer)

        Try
            If File.Exists(strTmpFile) Then
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Guardando Imagen.", 1)
                If String.IsNullOrEmpty(strNombre) Then
                    Dim strDestino As String = strImagen & strTmpFile.Substring(strTmpFile.LastIndexOf("."))
                    File.Copy(strTmpFile, strDestino, True)
                    strImagen = strDestino
                Else
                    Dim strDestino As String = strImagen & "." & strNombre
                    File.Copy(strTmpFile, strDestino, False)
                    strImagen = strDestino
                End If
                ' Keeps only the part after the last backslash, for example "A1.JPG", which
                ' showdialog1 returns.
                strNombre = strImagen.Substring(strImagen.LastIndexOf("\") + 1)
                ' Disposing the form ends ShowDialog, so the caller resumes with strNombre set.
                Me.Dispose()
            Else
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se ha seleccionado imagen para guardar.", 5)
            End If

        Catch ex As Exception
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Error al guardar la imagen: " & ex.Message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' dibhandp is a global memory handle. It is locked to reach the bitmap header, then unlocked
    ''' and freed in Finally, so the handle is gone after this call even if saving throws.
    ''' </summary>
    Private Sub imgGuardar(ByVal dibhandp As IntPtr, ByRef strImagen As String)
        Dim pMem As IntPtr = dibhandp
        Dim pBmp As IntPtr = GlobalLock(pMem)
        Try
            Dim pPixel As IntPtr = GetPixelInfo(pBmp)
            Gdip.imgGdrImg(strImagen, pBmp, pPixel)
        Finally
            GlobalUnlock(pMem)
            GlobalFree(pMem)
        End Try
    End Sub

    ' Imgage Size: H = (biBitCount * biWidth + 31) / 32 * 4 * biHeight
    Protected Function GetPixelInfo(ByVal bmpptr As IntPtr) As IntPtr

        Dim pix As IntPtr
        Dim nclr As Integer
        bmi_ = New BITMAPINFOHEADER
        ' Retrieve the lpbi parameter from the Message Result 
        Marshal.PtrToStructure(bmpptr, bmi_)

        ' Get the relevant bitmap and image attributes 
        bmprect.X = bmprect.Y = 0
        bmprect.Width = bmi_.biWidth
        bmprect.Height = bmi_.biHeight

        ' Determine the bitmap color resolution 
        'Little hacking into the api to get the number of the colors in use
        If bmi_.biSizeImage = 0 Then
            ' Rounds each row's bits up to a multiple of 32 before converting to bytes: width 101
            ' at 24 bits gives 2424 bits, rounded to 2432, which is 304 bytes per row, multiplied
            ' by the height.
            bmi_.biSizeImage = Int(((bmi_.biWidth * bmi_.biBitCount + &H1F) And Not &H1F) / 8) * bmi_.biHeight
        End If

        nclr = bmi_.biClrUsed
        ' A zero biClrUsed means the full palette, which exists only below 16 bits: 1, 4 and 8
        ' bits give 2, 16 and 256 entries.
        If nclr = 0 And bmi_.biBitCount < 16 Then
            nclr = Int(1 * 2 ^ bmi_.biBitCount)
        End If

        nclr = nclr * 4 + bmi_.biSize + bmpptr.ToInt32
        pix = New IntPtr(nclr)
        Return pix
    End Function

    ''' <summary>
    ''' Clearing strNombre makes showdialog1 return an empty string, so the caller sees that nothing
    ''' was saved.
    ''' </summary>
    Private Sub Terminar()
        ' Only the form's own scan file is deleted; an imported file is the user's.
        If File.Exists(strTmpScan) Then
            File.Delete(strTmpScan)
        End If
        strNombre = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' The chosen file stays where it is; only strTmpFile and strNombre point to it, and Guardar
    ''' later copies it. Any file is accepted, and the extension list decides only whether a preview
    ''' or a placeholder image is shown.
    ''' </summary>
    Private Sub Exportar()
        chbPreVista.Enabled = False
        Dim myStream As Stream = Nothing
        Dim openFileDialog1 As New OpenFileDialog()
        Dim strarchOriginal As String
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Guardando Imagen.", 1)

        openFileDialog1.InitialDirectory = "D:\"
        openFileDialog1.Filter = "Todos los archivos (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True
        strNombre = ""
        If (openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Try
                strarchOriginal = openFileDialog1.FileName
                If File.Exists(strarchOriginal) Then
                    ' For a name without a dot, LastIndexOf returns -1 and the whole path becomes
                    ' the extension, which then fails the list check.
                    Dim strExtension As String = strarchOriginal.Substring(strarchOriginal.LastIndexOf(".") + 1)
                    ' Wrapping both sides in commas makes only whole extensions match, so "JP"
                    ' does not match "JPG".
                    If ",TIFF,TIF,TGA,GIF,PNG,JPG,JPEG,BMP,PCX,EPS,PICT,DNG,CDR,".IndexOf("," & strExtension.ToUpper & ",") > -1 Then
                        If Me.chbPreVista.Checked = True Then

                            Dim fs As FileStream = New FileStream(strarchOriginal, FileMode.Open, FileAccess.Read)
                            Try
                                picImagen.Image = Bitmap.FromStream(fs)
                            Finally
                                fs.Close()
                                fs.Dispose()
                            End Try
                        Else
                            picImagen.Image = My.Resources.Msg01
                        End If
                        picImagen.SizeMode = PictureBoxSizeMode.StretchImage
                    Else
                        picImagen.Image = My.Resources.noDisponible
                    End If
                    strTmpFile = strarchOriginal
                    strNombre = strExtension
                Else
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No hay Archivo de Imagen para Guardar...", 5)
                    MsgBox("No hay Archivo de Imagen para Guardar...", 64, strTitulo)
                End If

            Catch Ex As Exception
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede leeer Archivo origen", 2)
                MessageBox.Show("No se puede leer Archivo origen: " & vbCrLf & vbCrLf & Ex.Message)
            Finally
            End Try
        Else
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Exportación Cancelada...", 3)
        End If
        ' Empties the message line once the import attempt is over.
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 3)
    End Sub

    Private Sub SeleccionarDispositivoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tw.Select()
    End Sub

    Private Sub AdquirirImagenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        adquirir()
    End Sub

    Private Sub GuardarImagenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Guardar(intStatus)

    End Sub

    Private Sub GuardarImagenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Guardar(intStatus)
    End Sub

    Private Sub TerminarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Terminar()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Importando Imagen", 6)

        Exportar()
        isScanner = 0
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Adquiriendo Imagen desde Scanner", 3)
        strNombre = ""

        ' Scanning starts only if a source was selected in the selection dialog; otherwise the
        ' cancel message is shown.
        If tw.Select Then
            adquirir()
            chbPreVista.Enabled = False
        Else
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Escaneo Cancelado", 7)
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Guardando Imagen", 6)
        Guardar(intStatus)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Terminar()
    End Sub
    Private Sub Dispositivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tw.Select()
    End Sub

    ''' <summary>
    ''' Option 1 enables the save button, and any other value disables it.
    ''' </summary>
    Private Sub activaMenu(ByRef opMenu As Integer)
        Select Case opMenu
            Case 1
                Me.ToolStripButton3.Enabled = True
            Case Else
                Me.ToolStripButton3.Enabled = False
        End Select
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, Me.Text)
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
    End Sub

    ''' <summary>
    ''' Only the label changes here; Exportar reads the checked state when it decides whether to
    ''' preview.
    ''' </summary>
    Private Sub chbPreVista_CheckedChanged(sender As Object, e As System.EventArgs) Handles chbPreVista.CheckedChanged
        If chbPreVista.Checked Then
            chbPreVista.Text = "Previsualizar"

        Else
            chbPreVista.Text = "NO Previsualizar"
        End If
    End Sub
End Class
End Namespace
