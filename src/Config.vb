''' <summary>
''' A settings form for choosing how to reach a fiscal printer. On load it fills the port list with
''' USB, then COM1 through the highest detected COM number, then two lan entries. Accept passes the
''' port text and chosen speed to FiscalPrinter.TryConnection and hides the form only when that
''' succeeds. Autodetect asks FiscalPrinter for the speed on the chosen port and selects it. A
''' separate button sends a new speed to the printer with FiscalPrinter.ConfigBaudRate. The form is
''' hidden rather than closed, so the same instance keeps its selections and flag.
''' </summary>
Public Class Config

    ''' <summary>
    ''' Becomes True only after an autodetection finds a printer, and nothing in this class sets it
    ''' back to False.
    ''' </summary>
    Public UsedAutodetectCommPort As Boolean = False

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        Dim strError As String = ""
        '--- obtengo el baudrate deseado
        Dim n_selBaudRate As Integer = 0
        Dim old_cursor As Cursor = Cursor.Current
        Dim connexionOK As Boolean

        '--- Cambia el puntero del mouse a estado "Actualizar"
        Cursor.Current = Cursors.WaitCursor

        Try
            ' Val reads the leading number of the item text, so "9600" gives 9600. With no item
            ' selected, SelectedItem is Nothing and ToString throws, so 115200 is used.
            n_selBaudRate = Val(cmbBaudRate.SelectedItem.ToString())
        Catch
            n_selBaudRate = 115200
        End Try

        '------------ trato de abrir el puerto 
        connexionOK = False
        Try
            ' Uses the combo's Text, so typed values and lan entries are passed as they are. An
            ' exception's message is kept to show below the failure text.
            connexionOK = FiscalPrinter.TryConnection(Me.cmbCommPort.Text, n_selBaudRate)
        Catch ex As Exception
            strError = ex.Message
        End Try

        '--- Trato de establecer la conexión
        If (connexionOK) Then
            Me.Hide()
        Else
            '--- Error al intentar abrir el puerto, 
            '---  Verificar puerto 

            Using New Centered_MessageBox(Me)
                MessageBox.Show("No se pudo establecer conexión con el puerto selecionado" & If(strError = "", "", vbNewLine & strError), "Configuración")
            End Using
        End If
        Cursor.Current = old_cursor
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Hide()
    End Sub

    Private Sub cmbCommPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCommPort.SelectedIndexChanged
        ' The "lan:" entries that Config_Load adds after the COM ports take no speed.
        Dim enabledControls As Boolean = Not (CStr(cmbCommPort.SelectedItem) Like "lan:*")

        ' A lan entry disables speed selection and autodetection, and any other entry enables them
        ' again.
        lblBaudRate.Enabled = enabledControls
        cmbBaudRate.Enabled = enabledControls
        btnAutodetect.Enabled = enabledControls
    End Sub

    Private Sub btnAutodetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutodetect.Click
        Dim old_cursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        _baudrate_autodetection()
        Cursor.Current = old_cursor
    End Sub

    Private Sub _baudrate_autodetection()
        Dim CommPort As String
        Dim NewBaudrate As Integer

        CommPort = Me.cmbCommPort.Text
        NewBaudrate = FiscalPrinter.SearchSerialBaudRate(CommPort)

        ' A return of -1 means no printer answered. It is checked first because -1 as
        ' SelectedIndex would clear the selection.
        If NewBaudrate = -1 Then
            Using New Centered_MessageBox(Me)
                MsgBox("No se encontró una impresora fiscal en el puerto seleccionado." & vbNewLine & "Verifique el puerto de comunicaciones.", MsgBoxStyle.Exclamation, "Error al conectar con impresora")
            End Using
            Exit Sub

        End If

        ' The return value is used as a list index, so SearchSerialBaudRate must return a position
        ' in cmbBaudRate's items, not a speed in bits per second.
        Me.cmbBaudRate.SelectedIndex = NewBaudrate
        Using New Centered_MessageBox(Me)
            MsgBox("Impresora detectada en el puerto seleccionado", MsgBoxStyle.OkOnly, "Configuración")
        End Using
        UsedAutodetectCommPort = True
    End Sub

    Private Sub btnConfigBaudRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigBaudRate.Click
        Dim baudRateConfigurado As Boolean

        ' The selected position, not a rate, is sent. A False result shows no message.
        baudRateConfigurado = FiscalPrinter.ConfigBaudRate(cmbConfigBaudRate.SelectedIndex)
        If baudRateConfigurado Then
            Using New Centered_MessageBox(Me)
                MsgBox("La configuración se hará efectiva una vez que encienda y apague la impresora", MsgBoxStyle.OkOnly, "Configuración")
            End Using
        End If
    End Sub

    Private Sub Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DefaultPortCount As Integer = 15
        Dim CantidadPuertos As Integer = 0
        Dim n_aux As Integer = 0
        Dim i As Integer = 0
        Dim strCurrPort As String = ""

        'Pregunto al "sistema" cuales puertos RS232 tiene disponibles
        Dim strNombrePuerto As String
        ' Keeps the highest port number found. For example, COM3 and COM7 give 7, so COM1 to COM7
        ' are listed even though some of them are absent.
        For Each strNombrePuerto In My.Computer.Ports.SerialPortNames
            n_aux = ObtenerNumero(strNombrePuerto)
            If n_aux >= CantidadPuertos Then CantidadPuertos = n_aux
        Next

        ' With no serial ports, or names without digits, 15 COM entries are offered.
        If CantidadPuertos <= 0 Then CantidadPuertos = DefaultPortCount

        'Agrego la opción USB antes de los puertos RS232 y las opciones IP después
        cmbCommPort.Items.Clear()
        cmbCommPort.Items.Add("USB")

        For i = 1 To CantidadPuertos
            strCurrPort = "COM" & i.ToString
            cmbCommPort.Items.Add(strCurrPort)
        Next

        cmbCommPort.Items.Add("lan:192.168.1.1")
        cmbCommPort.Items.Add("lan:192.168.1.1:443")
    End Sub

    Private Function ObtenerNumero(ByVal strCadena As String) As Integer
        Dim Acumulador As String = ""
        Dim i As Integer
        Dim l As Integer

        l = Len(strCadena)
        For i = 1 To l
            ' Collects every digit and hyphen anywhere in the text, so "COM12" gives "12". An
            ' empty result makes Val return 0.
            If Mid(strCadena, i, 1) Like "#" Or Mid(strCadena, i, 1) = "-" Then
                Acumulador = Acumulador & Mid(strCadena, i, 1)
            End If
        Next

        Try
            ' Val returns a Double, which is converted to Integer on assignment.
            ObtenerNumero = Val(Acumulador)
        Catch ex As Exception
            ObtenerNumero = 0
        End Try
    End Function

End Class
