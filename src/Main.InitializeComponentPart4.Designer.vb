Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 2
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.07463!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 54.92537!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(681, 568)
        Me.TableLayoutPanel12.TabIndex = 0
        '
        'FlowLayoutPanel16
        '
        Me.FlowLayoutPanel16.Controls.Add(Me.Label38)
        Me.FlowLayoutPanel16.Controls.Add(Me.Label39)
        Me.FlowLayoutPanel16.Controls.Add(Me.CheckBoxSepararMontoTotal)
        Me.FlowLayoutPanel16.Controls.Add(Me.CheckBoxImprimirCantidadesUnitarias)
        Me.FlowLayoutPanel16.Controls.Add(Me.CheckBoxRealizaCorteInteligente)
        Me.FlowLayoutPanel16.Controls.Add(Me.Label42)
        Me.FlowLayoutPanel16.Controls.Add(Me.ComboBoxFuente)
        Me.FlowLayoutPanel16.Controls.Add(Me.Label41)
        Me.FlowLayoutPanel16.Controls.Add(Me.ComboBoxDensidad)
        Me.FlowLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel16.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel16.Location = New System.Drawing.Point(4, 260)
        Me.FlowLayoutPanel16.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel16.Name = "FlowLayoutPanel16"
        Me.FlowLayoutPanel16.Size = New System.Drawing.Size(673, 304)
        Me.FlowLayoutPanel16.TabIndex = 3
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(4, 0)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(282, 17)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "Otras preferencias y configuraciones:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(4, 17)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(0, 17)
        Me.Label39.TabIndex = 2
        '
        'CheckBoxSepararMontoTotal
        '
        Me.CheckBoxSepararMontoTotal.AutoSize = True
        Me.CheckBoxSepararMontoTotal.Location = New System.Drawing.Point(4, 38)
        Me.CheckBoxSepararMontoTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxSepararMontoTotal.Name = "CheckBoxSepararMontoTotal"
        Me.CheckBoxSepararMontoTotal.Size = New System.Drawing.Size(342, 21)
        Me.CheckBoxSepararMontoTotal.TabIndex = 3
        Me.CheckBoxSepararMontoTotal.Text = "Separar línea monto TOTAL con líneas en blanco"
        Me.CheckBoxSepararMontoTotal.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirCantidadesUnitarias
        '
        Me.CheckBoxImprimirCantidadesUnitarias.AutoSize = True
        Me.CheckBoxImprimirCantidadesUnitarias.Location = New System.Drawing.Point(4, 67)
        Me.CheckBoxImprimirCantidadesUnitarias.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirCantidadesUnitarias.Name = "CheckBoxImprimirCantidadesUnitarias"
        Me.CheckBoxImprimirCantidadesUnitarias.Size = New System.Drawing.Size(210, 21)
        Me.CheckBoxImprimirCantidadesUnitarias.TabIndex = 4
        Me.CheckBoxImprimirCantidadesUnitarias.Text = "Imprimir cantidades unitarias"
        Me.CheckBoxImprimirCantidadesUnitarias.UseVisualStyleBackColor = True
        '
        'CheckBoxRealizaCorteInteligente
        '
        Me.CheckBoxRealizaCorteInteligente.AutoSize = True
        Me.CheckBoxRealizaCorteInteligente.Location = New System.Drawing.Point(4, 96)
        Me.CheckBoxRealizaCorteInteligente.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxRealizaCorteInteligente.Name = "CheckBoxRealizaCorteInteligente"
        Me.CheckBoxRealizaCorteInteligente.Size = New System.Drawing.Size(182, 21)
        Me.CheckBoxRealizaCorteInteligente.TabIndex = 5
        Me.CheckBoxRealizaCorteInteligente.Text = "Realiza corte inteligente"
        Me.CheckBoxRealizaCorteInteligente.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(4, 121)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 17)
        Me.Label42.TabIndex = 15
        Me.Label42.Text = "Fuente:"
        '
        'ComboBoxFuente
        '
        Me.ComboBoxFuente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFuente.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.ComboBoxFuente.FormattingEnabled = True
        Me.ComboBoxFuente.Items.AddRange(New Object() {"Fuente tipo A", "Fuente tipo B"})
        Me.ComboBoxFuente.Location = New System.Drawing.Point(4, 142)
        Me.ComboBoxFuente.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxFuente.Name = "ComboBoxFuente"
        Me.ComboBoxFuente.Size = New System.Drawing.Size(160, 22)
        Me.ComboBoxFuente.TabIndex = 6
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(4, 168)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(157, 17)
        Me.Label41.TabIndex = 13
        Me.Label41.Text = "Densidad de impresión:"
        '
        'ComboBoxDensidad
        '
        Me.ComboBoxDensidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDensidad.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.ComboBoxDensidad.FormattingEnabled = True
        Me.ComboBoxDensidad.Items.AddRange(New Object() {"120%", "115%", "110%", "105%", "100%", "95%", "90%", "85%", "80%", "75%", "70%"})
        Me.ComboBoxDensidad.Location = New System.Drawing.Point(4, 189)
        Me.ComboBoxDensidad.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxDensidad.Name = "ComboBoxDensidad"
        Me.ComboBoxDensidad.Size = New System.Drawing.Size(160, 22)
        Me.ComboBoxDensidad.TabIndex = 14
        '
        'FlowLayoutPanel15
        '
        Me.FlowLayoutPanel15.Controls.Add(Me.Label21)
        Me.FlowLayoutPanel15.Controls.Add(Me.Label23)
        Me.FlowLayoutPanel15.Controls.Add(Me.CheckBoxImprimirTotalPagadoVuelto)
        Me.FlowLayoutPanel15.Controls.Add(Me.CheckBoxRealizarPagoAutomatico)
        Me.FlowLayoutPanel15.Controls.Add(Me.Label40)
        Me.FlowLayoutPanel15.Controls.Add(Me.TextBoxDescripcionPagoAutomatico)
        Me.FlowLayoutPanel15.Controls.Add(Me.ComboBoxCodigoPagoAutomatico)
        Me.FlowLayoutPanel15.Controls.Add(Me.CheckBoxImprimirArqueoDePagos)
        Me.FlowLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel15.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel15.Location = New System.Drawing.Point(4, 4)
        Me.FlowLayoutPanel15.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel15.Name = "FlowLayoutPanel15"
        Me.FlowLayoutPanel15.Size = New System.Drawing.Size(673, 248)
        Me.FlowLayoutPanel15.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 0)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(177, 17)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Preferencias de pagos:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 17)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(0, 17)
        Me.Label23.TabIndex = 2
        '
        'CheckBoxImprimirTotalPagadoVuelto
        '
        Me.CheckBoxImprimirTotalPagadoVuelto.AutoSize = True
        Me.CheckBoxImprimirTotalPagadoVuelto.Location = New System.Drawing.Point(4, 38)
        Me.CheckBoxImprimirTotalPagadoVuelto.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirTotalPagadoVuelto.Name = "CheckBoxImprimirTotalPagadoVuelto"
        Me.CheckBoxImprimirTotalPagadoVuelto.Size = New System.Drawing.Size(215, 21)
        Me.CheckBoxImprimirTotalPagadoVuelto.TabIndex = 3
        Me.CheckBoxImprimirTotalPagadoVuelto.Text = "Imprimir total pagado y vuelto"
        Me.CheckBoxImprimirTotalPagadoVuelto.UseVisualStyleBackColor = True
        '
        'CheckBoxRealizarPagoAutomatico
        '
        Me.CheckBoxRealizarPagoAutomatico.AutoSize = True
        Me.CheckBoxRealizarPagoAutomatico.Location = New System.Drawing.Point(4, 67)
        Me.CheckBoxRealizarPagoAutomatico.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxRealizarPagoAutomatico.Name = "CheckBoxRealizarPagoAutomatico"
        Me.CheckBoxRealizarPagoAutomatico.Size = New System.Drawing.Size(191, 21)
        Me.CheckBoxRealizarPagoAutomatico.TabIndex = 5
        Me.CheckBoxRealizarPagoAutomatico.Text = "Realizar pago automático"
        Me.CheckBoxRealizarPagoAutomatico.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(4, 92)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(195, 17)
        Me.Label40.TabIndex = 12
        Me.Label40.Text = "Descripción pago automático:"
        '
        'TextBoxDescripcionPagoAutomatico
        '
        Me.TextBoxDescripcionPagoAutomatico.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDescripcionPagoAutomatico.Location = New System.Drawing.Point(4, 113)
        Me.TextBoxDescripcionPagoAutomatico.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDescripcionPagoAutomatico.Name = "TextBoxDescripcionPagoAutomatico"
        Me.TextBoxDescripcionPagoAutomatico.Size = New System.Drawing.Size(291, 21)
        Me.TextBoxDescripcionPagoAutomatico.TabIndex = 10
        '
        'ComboBoxCodigoPagoAutomatico
        '
        Me.ComboBoxCodigoPagoAutomatico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCodigoPagoAutomatico.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.ComboBoxCodigoPagoAutomatico.FormattingEnabled = True
        Me.ComboBoxCodigoPagoAutomatico.Items.AddRange(New Object() {"8 - Efectivo", "6 - Cuenta corriente", "20 - Tarjeta de credito", "21 - Tarjeta de debito", "3 - Cheque", "7 - Deposito", "9 - Endoso de cheque", "10 - Factura de credito", "17 - Pago contra reembolso", "22 - Ticket", "23 - Transferencia bancaria", "24 - Transferencia no bancaria", "99 - Otros medios de pago"})
        Me.ComboBoxCodigoPagoAutomatico.Location = New System.Drawing.Point(4, 142)
        Me.ComboBoxCodigoPagoAutomatico.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxCodigoPagoAutomatico.Name = "ComboBoxCodigoPagoAutomatico"
        Me.ComboBoxCodigoPagoAutomatico.Size = New System.Drawing.Size(291, 22)
        Me.ComboBoxCodigoPagoAutomatico.TabIndex = 11
        '
        'CheckBoxImprimirArqueoDePagos
        '
        Me.CheckBoxImprimirArqueoDePagos.AutoSize = True
        Me.CheckBoxImprimirArqueoDePagos.Location = New System.Drawing.Point(4, 172)
        Me.CheckBoxImprimirArqueoDePagos.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirArqueoDePagos.Name = "CheckBoxImprimirArqueoDePagos"
        Me.CheckBoxImprimirArqueoDePagos.Size = New System.Drawing.Size(191, 21)
        Me.CheckBoxImprimirArqueoDePagos.TabIndex = 13
        Me.CheckBoxImprimirArqueoDePagos.Text = "Imprimir arqueo de pagos"
        Me.CheckBoxImprimirArqueoDePagos.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel14
        '
        Me.FlowLayoutPanel14.Controls.Add(Me.Label19)
        Me.FlowLayoutPanel14.Controls.Add(Me.Label37)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxSepararEncabezadoYColas)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirConsumidorFinal)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirDomicilioComercial)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirNombreFantasia)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirIngresosBrutos)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirLogoUsuario)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirQR)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirRazonSocial)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirPuntoVenta)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirInicioActividades)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirDatosFiscales)
        Me.FlowLayoutPanel14.Controls.Add(Me.CheckBoxImprimirDetallePagos)
        Me.FlowLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel14.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel14.Location = New System.Drawing.Point(4, 4)
        Me.FlowLayoutPanel14.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel14.Name = "FlowLayoutPanel14"
        Me.FlowLayoutPanel14.Size = New System.Drawing.Size(681, 568)
        Me.FlowLayoutPanel14.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 0)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(285, 17)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Preferencias de encabezados y colas:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 17)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(0, 17)
        Me.Label37.TabIndex = 2
        '
        'CheckBoxSepararEncabezadoYColas
        '
        Me.CheckBoxSepararEncabezadoYColas.AutoSize = True
        Me.CheckBoxSepararEncabezadoYColas.Location = New System.Drawing.Point(4, 38)
        Me.CheckBoxSepararEncabezadoYColas.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxSepararEncabezadoYColas.Name = "CheckBoxSepararEncabezadoYColas"
        Me.CheckBoxSepararEncabezadoYColas.Size = New System.Drawing.Size(352, 21)
        Me.CheckBoxSepararEncabezadoYColas.TabIndex = 3
        Me.CheckBoxSepararEncabezadoYColas.Text = "Separar encabezados y colas con líneas en blanco"
        Me.CheckBoxSepararEncabezadoYColas.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirConsumidorFinal
        '
        Me.CheckBoxImprimirConsumidorFinal.AutoSize = True
        Me.CheckBoxImprimirConsumidorFinal.Location = New System.Drawing.Point(4, 67)
        Me.CheckBoxImprimirConsumidorFinal.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirConsumidorFinal.Name = "CheckBoxImprimirConsumidorFinal"
        Me.CheckBoxImprimirConsumidorFinal.Size = New System.Drawing.Size(266, 21)
        Me.CheckBoxImprimirConsumidorFinal.TabIndex = 5
        Me.CheckBoxImprimirConsumidorFinal.Text = "Imprimir línea A CONSUMIDOR FINAL"
        Me.CheckBoxImprimirConsumidorFinal.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirDomicilioComercial
        '
        Me.CheckBoxImprimirDomicilioComercial.AutoSize = True
        Me.CheckBoxImprimirDomicilioComercial.Location = New System.Drawing.Point(4, 96)
        Me.CheckBoxImprimirDomicilioComercial.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirDomicilioComercial.Name = "CheckBoxImprimirDomicilioComercial"
        Me.CheckBoxImprimirDomicilioComercial.Size = New System.Drawing.Size(262, 21)
        Me.CheckBoxImprimirDomicilioComercial.TabIndex = 7
        Me.CheckBoxImprimirDomicilioComercial.Text = "Imprimir líneas de domicilio comercial"
        Me.CheckBoxImprimirDomicilioComercial.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirNombreFantasia
        '
        Me.CheckBoxImprimirNombreFantasia.AutoSize = True
        Me.CheckBoxImprimirNombreFantasia.Location = New System.Drawing.Point(4, 125)
        Me.CheckBoxImprimirNombreFantasia.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirNombreFantasia.Name = "CheckBoxImprimirNombreFantasia"
        Me.CheckBoxImprimirNombreFantasia.Size = New System.Drawing.Size(266, 21)
        Me.CheckBoxImprimirNombreFantasia.TabIndex = 9
        Me.CheckBoxImprimirNombreFantasia.Text = "Imprimir líneas de nombre de fantasía"
        Me.CheckBoxImprimirNombreFantasia.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirIngresosBrutos
        '
        Me.CheckBoxImprimirIngresosBrutos.AutoSize = True
        Me.CheckBoxImprimirIngresosBrutos.Location = New System.Drawing.Point(4, 154)
        Me.CheckBoxImprimirIngresosBrutos.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirIngresosBrutos.Name = "CheckBoxImprimirIngresosBrutos"
        Me.CheckBoxImprimirIngresosBrutos.Size = New System.Drawing.Size(235, 21)
        Me.CheckBoxImprimirIngresosBrutos.TabIndex = 11
        Me.CheckBoxImprimirIngresosBrutos.Text = "Imprimir línea de ingresos brutos"
        Me.CheckBoxImprimirIngresosBrutos.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirLogoUsuario
        '
        Me.CheckBoxImprimirLogoUsuario.AutoSize = True
        Me.CheckBoxImprimirLogoUsuario.Location = New System.Drawing.Point(4, 183)
        Me.CheckBoxImprimirLogoUsuario.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirLogoUsuario.Name = "CheckBoxImprimirLogoUsuario"
        Me.CheckBoxImprimirLogoUsuario.Size = New System.Drawing.Size(184, 21)
        Me.CheckBoxImprimirLogoUsuario.TabIndex = 13
        Me.CheckBoxImprimirLogoUsuario.Text = "Imprimir logo del usuario"
        Me.CheckBoxImprimirLogoUsuario.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirQR
        '
        Me.CheckBoxImprimirQR.AutoSize = True
        Me.CheckBoxImprimirQR.Location = New System.Drawing.Point(4, 212)
        Me.CheckBoxImprimirQR.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirQR.Name = "CheckBoxImprimirQR"
        Me.CheckBoxImprimirQR.Size = New System.Drawing.Size(104, 21)
        Me.CheckBoxImprimirQR.TabIndex = 15
        Me.CheckBoxImprimirQR.Text = "Imprimir QR"
        Me.CheckBoxImprimirQR.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirRazonSocial
        '
        Me.CheckBoxImprimirRazonSocial.AutoSize = True
        Me.CheckBoxImprimirRazonSocial.Location = New System.Drawing.Point(4, 241)
        Me.CheckBoxImprimirRazonSocial.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirRazonSocial.Name = "CheckBoxImprimirRazonSocial"
        Me.CheckBoxImprimirRazonSocial.Size = New System.Drawing.Size(213, 21)
        Me.CheckBoxImprimirRazonSocial.TabIndex = 17
        Me.CheckBoxImprimirRazonSocial.Text = "Imprimir línea de razón social"
        Me.CheckBoxImprimirRazonSocial.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirPuntoVenta
        '
        Me.CheckBoxImprimirPuntoVenta.AutoSize = True
        Me.CheckBoxImprimirPuntoVenta.Location = New System.Drawing.Point(4, 270)
        Me.CheckBoxImprimirPuntoVenta.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirPuntoVenta.Name = "CheckBoxImprimirPuntoVenta"
        Me.CheckBoxImprimirPuntoVenta.Size = New System.Drawing.Size(304, 21)
        Me.CheckBoxImprimirPuntoVenta.TabIndex = 19
        Me.CheckBoxImprimirPuntoVenta.Text = "Imprimir línea de número de punto de venta"
        Me.CheckBoxImprimirPuntoVenta.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirInicioActividades
        '
        Me.CheckBoxImprimirInicioActividades.AutoSize = True
        Me.CheckBoxImprimirInicioActividades.Location = New System.Drawing.Point(4, 299)
        Me.CheckBoxImprimirInicioActividades.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirInicioActividades.Name = "CheckBoxImprimirInicioActividades"
        Me.CheckBoxImprimirInicioActividades.Size = New System.Drawing.Size(264, 21)
        Me.CheckBoxImprimirInicioActividades.TabIndex = 20
        Me.CheckBoxImprimirInicioActividades.Text = "Imprimir línea de inicio de actividades"
        Me.CheckBoxImprimirInicioActividades.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirDatosFiscales
        '
        Me.CheckBoxImprimirDatosFiscales.AutoSize = True
        Me.CheckBoxImprimirDatosFiscales.Location = New System.Drawing.Point(4, 328)
        Me.CheckBoxImprimirDatosFiscales.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirDatosFiscales.Name = "CheckBoxImprimirDatosFiscales"
        Me.CheckBoxImprimirDatosFiscales.Size = New System.Drawing.Size(169, 21)
        Me.CheckBoxImprimirDatosFiscales.TabIndex = 21
        Me.CheckBoxImprimirDatosFiscales.Text = "Imprimir datos fiscales"
        Me.CheckBoxImprimirDatosFiscales.UseVisualStyleBackColor = True
        '
        'CheckBoxImprimirDetallePagos
        '
        Me.CheckBoxImprimirDetallePagos.AutoSize = True
        Me.CheckBoxImprimirDetallePagos.Location = New System.Drawing.Point(4, 357)
        Me.CheckBoxImprimirDetallePagos.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxImprimirDetallePagos.Name = "CheckBoxImprimirDetallePagos"
        Me.CheckBoxImprimirDetallePagos.Size = New System.Drawing.Size(188, 21)
        Me.CheckBoxImprimirDetallePagos.TabIndex = 22
        Me.CheckBoxImprimirDetallePagos.Text = "Imprimir detalle de pagos"
        Me.CheckBoxImprimirDetallePagos.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel15)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Líneas de establecimiento"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 1
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.FlowLayoutPanel10, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.TableLayoutPanel16, 0, 0)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 2
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(1386, 626)
        Me.TableLayoutPanel15.TabIndex = 0
        '
        'FlowLayoutPanel10
        '
        Me.FlowLayoutPanel10.AutoSize = True
        Me.FlowLayoutPanel10.Controls.Add(Me.btnGetShopInfo)
        Me.FlowLayoutPanel10.Controls.Add(Me.btnSetShopInfo)
        Me.FlowLayoutPanel10.Controls.Add(Me.btnSetShopLines)
        Me.FlowLayoutPanel10.Controls.Add(Me.btnSetVatStatus)
        Me.FlowLayoutPanel10.Controls.Add(Me.btnSetStdVAT)
        Me.FlowLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel10.Location = New System.Drawing.Point(4, 565)
        Me.FlowLayoutPanel10.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.FlowLayoutPanel10.Size = New System.Drawing.Size(1378, 57)
        Me.FlowLayoutPanel10.TabIndex = 10
        '
        'btnGetShopInfo
        '
        Me.btnGetShopInfo.Location = New System.Drawing.Point(4, 4)
        Me.btnGetShopInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGetShopInfo.Name = "btnGetShopInfo"
        Me.btnGetShopInfo.Size = New System.Drawing.Size(107, 49)
        Me.btnGetShopInfo.TabIndex = 3
        Me.btnGetShopInfo.Text = "&Obtener todo"
        Me.btnGetShopInfo.UseVisualStyleBackColor = True
        '
        'btnSetShopInfo
        '
        Me.btnSetShopInfo.Location = New System.Drawing.Point(119, 4)
        Me.btnSetShopInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetShopInfo.Name = "btnSetShopInfo"
        Me.btnSetShopInfo.Size = New System.Drawing.Size(107, 49)
        Me.btnSetShopInfo.TabIndex = 7
        Me.btnSetShopInfo.Text = "&Enviar todo"
        Me.btnSetShopInfo.UseVisualStyleBackColor = True
        '
        'btnSetShopLines
        '
        Me.btnSetShopLines.Location = New System.Drawing.Point(270, 4)
        Me.btnSetShopLines.Margin = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.btnSetShopLines.Name = "btnSetShopLines"
        Me.btnSetShopLines.Size = New System.Drawing.Size(148, 49)
        Me.btnSetShopLines.TabIndex = 4
        Me.btnSetShopLines.Text = "Enviar líneas de establecimien&to"
        Me.btnSetShopLines.UseVisualStyleBackColor = True
        '
        'btnSetVatStatus
        '
        Me.btnSetVatStatus.Location = New System.Drawing.Point(426, 4)
        Me.btnSetVatStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetVatStatus.Name = "btnSetVatStatus"
        Me.btnSetVatStatus.Size = New System.Drawing.Size(181, 49)
        Me.btnSetVatStatus.TabIndex = 5
        Me.btnSetVatStatus.Text = "Enviar responsabilidad frente al I&VA"
        Me.btnSetVatStatus.UseVisualStyleBackColor = True
        '
        'btnSetStdVAT
        '
        Me.btnSetStdVAT.Location = New System.Drawing.Point(615, 4)
        Me.btnSetStdVAT.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetStdVAT.Name = "btnSetStdVAT"
        Me.btnSetStdVAT.Size = New System.Drawing.Size(141, 49)
        Me.btnSetStdVAT.TabIndex = 6
        Me.btnSetStdVAT.Text = "Enviar tasa de IVA estánd&ar"
        Me.btnSetStdVAT.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.15985!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.84015!))
        Me.TableLayoutPanel16.Controls.Add(Me.TableLayoutPanel18, 1, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.TableLayoutPanel19, 0, 1)
        Me.TableLayoutPanel16.Controls.Add(Me.TableLayoutPanel17, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.FlowLayoutPanel11, 1, 1)
        Me.TableLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 2
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(1378, 553)
        Me.TableLayoutPanel16.TabIndex = 0
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.ColumnCount = 1
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.FlowLayoutPanel13, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.FlowLayoutPanel12, 0, 1)
        Me.TableLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(736, 4)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 2
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(638, 268)
        Me.TableLayoutPanel18.TabIndex = 6
        '
        'FlowLayoutPanel13
        '
        Me.FlowLayoutPanel13.Controls.Add(Me.Label27)
        Me.FlowLayoutPanel13.Controls.Add(Me.Label30)
        Me.FlowLayoutPanel13.Controls.Add(Me.txtIIBBLine)
        Me.FlowLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel13.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel13.Location = New System.Drawing.Point(4, 4)
        Me.FlowLayoutPanel13.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel13.Name = "FlowLayoutPanel13"
        Me.FlowLayoutPanel13.Size = New System.Drawing.Size(630, 126)
        Me.FlowLayoutPanel13.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(4, 0)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(109, 17)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Línea de IIBB:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 17)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(0, 17)
        Me.Label30.TabIndex = 4
        '
        'txtIIBBLine
        '
        Me.txtIIBBLine.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIIBBLine.Location = New System.Drawing.Point(4, 38)
        Me.txtIIBBLine.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIIBBLine.Name = "txtIIBBLine"
        Me.txtIIBBLine.Size = New System.Drawing.Size(299, 21)
        Me.txtIIBBLine.TabIndex = 3
        '
        'FlowLayoutPanel12
        '
        Me.FlowLayoutPanel12.Controls.Add(Me.Label33)
        Me.FlowLayoutPanel12.Controls.Add(Me.txtStartDate)
        Me.FlowLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel12.Location = New System.Drawing.Point(4, 138)
        Me.FlowLayoutPanel12.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        Me.FlowLayoutPanel12.Size = New System.Drawing.Size(630, 126)
        Me.FlowLayoutPanel12.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(4, 0)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(161, 17)
        Me.Label33.TabIndex = 7
        Me.Label33.Text = "Inicio de actividades:"
        '
        'txtStartDate
        '
        Me.txtStartDate.CustomFormat = "dd'/'MM'/'yyyy"
        Me.txtStartDate.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.txtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtStartDate.Location = New System.Drawing.Point(173, 4)
        Me.txtStartDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(119, 21)
        Me.txtStartDate.TabIndex = 8
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.ColumnCount = 1
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.txtComercialAddress, 0, 1)
        Me.TableLayoutPanel19.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(4, 280)
        Me.TableLayoutPanel19.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 2
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(724, 269)
        Me.TableLayoutPanel19.TabIndex = 3
        '
        'txtComercialAddress
        '
        Me.txtComercialAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtComercialAddress.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComercialAddress.Location = New System.Drawing.Point(4, 21)
        Me.txtComercialAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComercialAddress.Multiline = True
        Me.txtComercialAddress.Name = "txtComercialAddress"
        Me.txtComercialAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComercialAddress.Size = New System.Drawing.Size(716, 244)
        Me.txtComercialAddress.TabIndex = 5
        Me.txtComercialAddress.WordWrap = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(4, 0)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(226, 17)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Domicilio comercial (3 líneas):"
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.ColumnCount = 1
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.txtFantasyName, 0, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.Label25, 0, 0)
        Me.TableLayoutPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel17.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 2
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(724, 268)
        Me.TableLayoutPanel17.TabIndex = 1
        '
        'txtFantasyName
        '
        Me.txtFantasyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFantasyName.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFantasyName.Location = New System.Drawing.Point(4, 21)
        Me.txtFantasyName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFantasyName.Multiline = True
        Me.txtFantasyName.Name = "txtFantasyName"
        Me.txtFantasyName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFantasyName.Size = New System.Drawing.Size(716, 243)
        Me.txtFantasyName.TabIndex = 5
        Me.txtFantasyName.WordWrap = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(4, 0)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(229, 17)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Nombre de fantasía (3 líneas):"
        '
        'FlowLayoutPanel11
        '
        Me.FlowLayoutPanel11.Controls.Add(Me.Label31)
        Me.FlowLayoutPanel11.Controls.Add(Me.Label32)
        Me.FlowLayoutPanel11.Controls.Add(Me.cmbVATStatus)
        Me.FlowLayoutPanel11.Controls.Add(Me.Label34)
        Me.FlowLayoutPanel11.Controls.Add(Me.Label35)
        Me.FlowLayoutPanel11.Controls.Add(Me.Label36)
        Me.FlowLayoutPanel11.Controls.Add(Me.TxtTasaIva)
        Me.FlowLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel11.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel11.Location = New System.Drawing.Point(736, 280)
        Me.FlowLayoutPanel11.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        Me.FlowLayoutPanel11.Size = New System.Drawing.Size(638, 269)
        Me.FlowLayoutPanel11.TabIndex = 7
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(4, 0)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(228, 17)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Responsabilidad frente al IVA:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(4, 17)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(0, 17)
        Me.Label32.TabIndex = 9
        '
        'cmbVATStatus
        '
        Me.cmbVATStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVATStatus.DropDownWidth = 330
        Me.cmbVATStatus.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.cmbVATStatus.FormattingEnabled = True
        Me.cmbVATStatus.Items.AddRange(New Object() {"Responsable Inscripto (normal)", "Responsable Inscripto (A con leyenda)", "Responsable Inscripto (Comprobantes M)", "No Responsable", "Monotributista", "IVA Exento", "Monotributista Social"})
        Me.cmbVATStatus.Location = New System.Drawing.Point(4, 38)
        Me.cmbVATStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbVATStatus.Name = "cmbVATStatus"
        Me.cmbVATStatus.Size = New System.Drawing.Size(303, 22)
        Me.cmbVATStatus.TabIndex = 10
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(4, 64)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(0, 17)
        Me.Label34.TabIndex = 11
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(4, 81)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(300, 17)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = "Tasa de IVA estándar (4 dígitos: .nnnn):"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 98)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(0, 17)
        Me.Label36.TabIndex = 13
        '
        'TxtTasaIva
        '
        Me.TxtTasaIva.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.TxtTasaIva.Location = New System.Drawing.Point(4, 119)
        Me.TxtTasaIva.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTasaIva.MaxLength = 4
        Me.TxtTasaIva.Name = "TxtTasaIva"
        Me.TxtTasaIva.Size = New System.Drawing.Size(299, 21)
        Me.TxtTasaIva.TabIndex = 14
        Me.TxtTasaIva.Text = "2100"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Encabezados/Colas"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.FlowLayoutPanel5, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel6, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 209.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(1386, 626)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.AutoSize = True
        Me.FlowLayoutPanel5.Controls.Add(Me.btnGetHT)
        Me.FlowLayoutPanel5.Controls.Add(Me.btnSendHeaders1)
        Me.FlowLayoutPanel5.Controls.Add(Me.btnSendHeaders2)
        Me.FlowLayoutPanel5.Controls.Add(Me.btnSendTrailers1)
        Me.FlowLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(4, 566)
        Me.FlowLayoutPanel5.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(1378, 56)
        Me.FlowLayoutPanel5.TabIndex = 9
        '
        'btnGetHT
        '
        Me.btnGetHT.Location = New System.Drawing.Point(4, 4)
        Me.btnGetHT.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGetHT.Name = "btnGetHT"
        Me.btnGetHT.Size = New System.Drawing.Size(107, 49)
        Me.btnGetHT.TabIndex = 3
        Me.btnGetHT.Text = "&Obtener todo"
        Me.btnGetHT.UseVisualStyleBackColor = True
        '
        'btnSendHeaders1
        '
        Me.btnSendHeaders1.Location = New System.Drawing.Point(155, 4)
        Me.btnSendHeaders1.Margin = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.btnSendHeaders1.Name = "btnSendHeaders1"
        Me.btnSendHeaders1.Size = New System.Drawing.Size(161, 49)
        Me.btnSendHeaders1.TabIndex = 4
        Me.btnSendHeaders1.Text = "Enviar encabezados &emisor"
        Me.btnSendHeaders1.UseVisualStyleBackColor = True
        '
        'btnSendHeaders2
        '
        Me.btnSendHeaders2.Location = New System.Drawing.Point(324, 4)
        Me.btnSendHeaders2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendHeaders2.Name = "btnSendHeaders2"
        Me.btnSendHeaders2.Size = New System.Drawing.Size(156, 49)
        Me.btnSendHeaders2.TabIndex = 5
        Me.btnSendHeaders2.Text = "Enviar encabezados clien&te"
        Me.btnSendHeaders2.UseVisualStyleBackColor = True
        '
        'btnSendTrailers1
        '
        Me.btnSendTrailers1.Location = New System.Drawing.Point(488, 4)
        Me.btnSendTrailers1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendTrailers1.Name = "btnSendTrailers1"
        Me.btnSendTrailers1.Size = New System.Drawing.Size(112, 49)
        Me.btnSendTrailers1.TabIndex = 6
        Me.btnSendTrailers1.Text = "Enviar cola&s"
        Me.btnSendTrailers1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel9, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel8, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel7, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(1378, 345)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.TextBox3, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(922, 4)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 2
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(452, 337)
        Me.TableLayoutPanel9.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox3.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(4, 21)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.Size = New System.Drawing.Size(444, 312)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.WordWrap = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(4, 0)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(136, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Colas (10 líneas):"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.TextBox2, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(463, 4)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(451, 337)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(4, 21)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(443, 312)
        Me.TextBox2.TabIndex = 5
        Me.TextBox2.WordWrap = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 0)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(246, 17)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Encabezados cliente (10 líneas):"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox1, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(451, 337)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(4, 21)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(443, 312)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.WordWrap = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 0)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(246, 17)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Encabezados emisor (10 líneas):"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel17)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 357)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1378, 201)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Texto enriquecido"
        '
        'FlowLayoutPanel17
        '
        Me.FlowLayoutPanel17.Controls.Add(Me.TextBox4)
        Me.FlowLayoutPanel17.Controls.Add(Me.TextBox5)
        Me.FlowLayoutPanel17.Controls.Add(Me.TextBox6)
        Me.FlowLayoutPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel17.Location = New System.Drawing.Point(4, 20)
        Me.FlowLayoutPanel17.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel17.Name = "FlowLayoutPanel17"
        Me.FlowLayoutPanel17.Size = New System.Drawing.Size(1370, 177)
        Me.FlowLayoutPanel17.TabIndex = 1
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(4, 4)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(333, 185)
        Me.TextBox4.TabIndex = 4
        Me.TextBox4.Text = resources.GetString("TextBox4.Text")
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(345, 4)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(333, 185)
        Me.TextBox5.TabIndex = 5
        Me.TextBox5.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Para apagar un atributo en la misma línea" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "hay que agregar el caracter ! entre el arroba" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "y el modificador" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Formato: @ [" & _
            "!] atributo"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(686, 4)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(333, 185)
        Me.TextBox6.TabIndex = 6
        Me.TextBox6.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EJEMPLOS:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "@bTexto enfatizado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "@h@wTexto dobl" & _
            "e alto y ancho" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Usar arroba: @@MiUsuario" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Texto normal, @usubrayado@!u, y " & _
            "normal"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Principal"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 133.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel10, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1386, 626)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnStatus)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnInfoMachine)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTicket)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTicketInvoice)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnDebitNote)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCreditNote)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnDNFH)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnX)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnJournalStatus)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnZ)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnAudit)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSetDateTime)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancelEverything)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnConfig)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(133, 620)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
    End Sub
End Class
