Imports System.IO

''' <summary>
''' All printer state lives in module-level fields shared by the UI thread and one worker thread at
''' a time. Init must run before any other member, because Send, Open and the DLL helpers invoke the
''' delegates it stores without checking them.
''' </summary>
Module FiscalPrinter
  '
  '  Constantes de Flags
  '
  Public Const ERROR_MAXIMUM_NUMBER_SUPPORTED = Integer.MaxValue
  Public Const DE1 = "Descripcion Extra #1"
  Public Const DE2 = "Descripcion Extra #2"
  Public Const DE3 = "Descripcion Extra #3"
  Public Const DE4 = "Descripcion Extra #4"
  Public Const DPPAL = "Descripcion Item"
  Public Const CANT = "10000" '5 enteros, 4 decimales
  Public Const PUNI = "0000100" '7 enteros, 2 decimales
  ''' <summary>
  ''' Four digits with two implied decimals, the form ReporteFiscalizationStringFormatearAtasaIVA
  ''' displays as "21,00".
  ''' </summary>
  Public Const TIVA = "2100"
  Public Const IIF = "" 'Monto impuestos internos fijo
  Public Const IIP = "" 'Monto impuestos internos porcentaje
  ''' <summary>
  ''' Fifty characters. From position 14 on, each digit equals the last digit of its own position,
  ''' so the text works as a length ruler.
  ''' </summary>
  Public Const CODINT = "CodigoInterno4567890123456789012345678901234567890"
  Public Const CODMED = "01"
  Public Const UNIMTX = "" 'Unidad de medida Matrix
  Public Const CODMTX = "" 'Codigo Matrix
  Public Const CODIVA = "" 'Codigo de condicion ante el IVA
  Public Const TNF = "Texto no fiscal"
  Public Const LRFIR = "" 'Linea para firma

  'Datos del cliente
  Public Const NCOMP1 = "Nombre Comprador #1"
  Public Const NCOMP2 = "Nombre Comprador #2"
  Public Const DCOMP1 = "Domicilio Comprador #1"
  Public Const DCOMP2 = "Domicilio Comprador #2"
  Public Const DCOMP3 = "Domicilio Comprador #3"
  Public Const CUIT = "T"
  Public Const DNI = "D"
  Public Const NCUIT = "99999999995"
  Public Const NDNI = "12345678"
  Public Const RI = "I"
  Public Const CF = "F"
  Public Const MN = "M"
  Public Const EX = "E"
  Public Const LREMITO1 = "901-99999-99999999"
  Public Const LREMITO2 = "901-99999-99999999"
  Public Const LREMITO3 = "901-99999-99999999"

  '
  '  Constantes Locales
  '
  Private Const ERROR_NINGUNO = &H0
  Private Const ID_TIPO_COMPROBANTE_TIQUET = 1
  Private Const ID_TIPO_COMPROBANTE_TIQUE_FACTURA = 2
  Private Const ID_TIPO_COMPROBANTE_TIQUE_NOTA_DE_CREDITO = 3
  Private Const ID_TIPO_COMPROBANTE_TIQUE_NOTA_DE_DEBITO = 4
  Private Const ID_TIPO_COMPROBANTE_DNFH_GENERIC = 21
  Private Const ID_TIPO_COMPROBANTE_DNFH_INTERNAL_USE = 22
  Private Const ID_TIPO_COMPROBANTE_DNFH_VALORIZADO_REMITO_R = 51
  Private Const ID_TIPO_COMPROBANTE_DNFH_VALORIZADO_REMITO_X = 52
  Private Const ID_TIPO_COMPROBANTE_DNFH_VALORIZADO_RECIBO_X = 53
  Private Const ID_TIPO_COMPROBANTE_DNFH_VALORIZADO_PRESUPUESTO_X = 54
  Private Const ID_TIPO_COMPROBANTE_DNFH_VALORIZADO_DONACION = 55
  Private Const ID_TIPO_DOCUMENTO_NINGUNO = 0
  Private Const ID_TIPO_DOCUMENTO_DNI = 1
  Private Const ID_TIPO_DOCUMENTO_CUIL = 2
  Private Const ID_TIPO_DOCUMENTO_CUIT = 3
  Private Const ID_TIPO_DOCUMENTO_CEDULA_IDENTIDAD = 4
  Private Const ID_TIPO_DOCUMENTO_PASAPORTE = 5
  Private Const ID_TIPO_DOCUMENTO_LIB_CIVICA = 6
  Private Const ID_TIPO_DOCUMENTO_LIB_ENROLAMIENTO = 7
  Private Const ID_RESPONSABILIDAD_IVA_NINGUNO = 0
  Private Const ID_RESPONSABILIDAD_IVA_RESPONSABLE_INSCRIPTO = 1
  Private Const ID_RESPONSABILIDAD_IVA_NO_RESPONSABLE = 3
  Private Const ID_RESPONSABILIDAD_IVA_MONOTRIBUTISTA = 4
  Private Const ID_RESPONSABILIDAD_IVA_CONSUMIDOR_FINAL = 5
  Private Const ID_RESPONSABILIDAD_IVA_EXENTO = 6
  Private Const ID_RESPONSABILIDAD_IVA_NO_CATEGORIZADO = 7
  Private Const ID_RESPONSABILIDAD_IVA_MONOTRIBUTISTA_SOCIAL = 8
  Private Const ID_RESPONSABILIDAD_IVA_CONTRIBUYENTE_EVENTUAL = 9
  Private Const ID_RESPONSABILIDAD_IVA_CONTRIBUYENTE_EVENTUAL_SOCIAL = 10
  Private Const ID_RESPONSABILIDAD_IVA_MONOTRIBUTO_INDEPENDIENTE_PROMOVIDO = 11
  Private Const ID_MODIFICADOR_AGREGAR_ITEM = 200
  Private Const ID_MODIFICADOR_ANULAR_ITEM = 201
  Private Const ID_MODIFICADOR_AGREGAR_ITEM_RETORNO_ENVASES = 202
  Private Const ID_MODIFICADOR_ANULAR_ITEM_RETORNO_ENVASES = 203
  Private Const ID_MODIFICADOR_AGREGAR_ITEM_BONIFICACION = 204
  Private Const ID_MODIFICADOR_ANULAR_ITEM_BONIFICACION = 205
  Private Const ID_MODIFICADOR_AGREGAR_ITEM_DESCUENTO = 206
  Private Const ID_MODIFICADOR_ANULAR_ITEM_DESCUENTO = 207
  Private Const ID_MODIFICADOR_AGREGAR_ITEM_ANTICIPO = 208
  Private Const ID_MODIFICADOR_ANULAR_ITEM_ANTICIPO = 209
  Private Const ID_MODIFICADOR_AGREGAR_ITEM_DESCUENTO_ANTICIPO = 210
  Private Const ID_MODIFICADOR_ANULAR_ITEM_DESCUENTO_ANTICIPO = 211
  Private Const ID_MODIFICADOR_DESCUENTO = 400
  Private Const ID_MODIFICADOR_AJUSTE = 401
  Private Const ID_MODIFICADOR_AJUSTE_NEGATIVO = 402
  Private Const ID_MODIFICADOR_AUDITORIA_DETALLADA = 500
  Private Const ID_MODIFICADOR_AUDITORIA_RESUMIDA = 501
  Private Const ID_MODIFICADOR_AGREGAR = 200
  Private Const ID_MODIFICADOR_ANULAR = 201
  Private Const ID_TASA_IVA_NINGUNO = 0
  Private Const ID_TASA_IVA_EXENTO = 1
  Private Const ID_TASA_IVA_10_50 = 4
  Private Const ID_TASA_IVA_21_00 = 5
  Private Const ID_IMPUESTO_NINGUNO = 0
  Private Const ID_IMPUESTO_INTERNO_FIJO = 1
  Private Const ID_IMPUESTO_INTERNO_PORCENTUAL = 2
  Private Const ID_CODIGO_INTERNO = 1
  Private Const ID_CODIGO_MATRIX = 2
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_SIN_DESCRIPCION = 0
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_KILOGRAMO = 1
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_METROS = 2
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_METRO_CUADRADO = 3
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_METRO_CUBICO = 4
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_LITROS = 5
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_UNIDAD = 7
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_PAR = 8
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_DOCENA = 9
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_QUILATE = 10
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MILLAR = 11
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MEGA_U_INTER_ACT_ANTIB = 12
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_UNIDAD_INT_ACT_INMUNG = 13
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_GRAMO = 14
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MILIMETRO = 15
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MILIMETRO_CUBICO = 16
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_KILOMETRO = 17
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_HECTOLITRO = 18
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MEGA_UNIDAD_INT_ACT_INMUNG = 19
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_CENTIMETRO = 20
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_KILOGRAMO_ACTIVO = 21
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_GRAMO_ACTIVO = 22
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_GRAMO_BASE = 23
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_UIACTHOR = 24
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_JGO_PQT_MAZO_NAIPES = 25
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MUIACTHOR = 26
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_CENTIMETRO_CUBICO = 27
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_UIACTANT = 28
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_TONELADA = 29
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_DECAMETRO_CUBICO = 30
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_HECTOMETRO_CUBICO = 31
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_KILOMETRO_CUBICO = 32
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MICROGRAMO = 33
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_NANOGRAMO = 34
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_PICOGRAMO = 35
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MUIACTANT = 36
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_UIACTIG = 37
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MILIGRAMO = 41
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MILILITRO = 47
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_CURIE = 48
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MILICURIE = 49
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MICROCURIE = 50
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_U_INTER_ACT_HORMONAL = 51
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MEGA_U_INTER_ACT_HORMONAL = 52
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_KILOGRAMO_BASE = 53
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_GRUESA = 54
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_MUIACTIG = 55
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_KILOGRAMO_BRUTO = 61
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_PACK = 62
  Private Const AFIP_CODIGO_UNIDAD_MEDIDA_HORMA = 63
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_IMPUESTOS_NACIONALES = 1
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_IMPUESTOS_PROVINCIAL = 2
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_IMPUESTO_MUNICIPAL = 3
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_IMPUESTO_INTERNOS = 4
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_INGRESOS_BRUTOS = 5
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_PERCEPCION_DE_IVA = 6
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_PERCEPCION_DE_INGRESOS_BRUTOS = 7
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_PERCEPCION_POR_IMPUESTOS_MUNICIPALES = 8
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_OTRAS_PERCEPCIONES = 9
  Private Const AFIP_CODIGO_OTROS_TRIBUTOS_OTROS = 99
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_CARTA_DE_CREDITO_DOCUMENTARIO = 1
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_CARTAS_DE_CREDITO_SIMPLE = 2
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_CHEQUE = 3
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_CHEQUES_CANCELATORIOS = 4
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_CREDITO_DOCUMENTARIO = 5
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_CUENTA_CORRIENTE = 6
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_DEPOSITO = 7
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_EFECTIVO = 8
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_ENDOSO_DE_CHEQUE = 9
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_FACTURA_DE_CREDITO = 10
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_GARANTIAS_BANCARIAS = 11
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_GIROS = 12
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_LETRAS_DE_CAMBIO = 13
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_MEDIOS_DE_PAGO_DE_COMERCIO_EXTERIOR = 14
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_ORDEN_DE_PAGO_DOCUMENTARIA = 15
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_ORDEN_DE_PAGO_SIMPLE = 16
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_PAGO_CONTRA_REEMBOLSO = 17
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_REMESA_DOCUMENTARIA = 18
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_REMESA_SIMPLE = 19
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_CREDITO = 20
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_DEBITO = 21
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_TICKET = 22
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_BANCARIA = 23
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_NO_BANCARIA = 24
  Private Const AFIP_CODIGO_FORMA_DE_PAGO_OTROS_MEDIOS = 99
  Private Const DOC_EN_PROGRESO = 1003
  Private Const SUBESTADOS = 1006
  Private Const JORNADA_FISCAL = 1007
  Private Const ESTADO_MEM_TRANSACCIONES = 1009
  Private Const ESTADO_MEM_FISCAL = 1011
  Private Const MODO_TECNICO = 1012
  Private Const ESTADO_CERTIFICADOS_DIGITALES = 1013
  Private Const MODO_FUNCIONAMIENTO_EQUIPO = 1015
  Private Const ESTADO_ESTACION_RECIBOS = 7001
  Private Const ESTADO_ESTACION_JOURNAL = 7003
  Private Const ESTADO_ESTACION_SLIP_SENSOR_VALIDACION = 7004
  Private Const ESTADO_ESTACION_SLIP_SENSOR_TOF = 7005
  Private Const ESTADO_ESTACION_SLIP_SENSOR_BOF = 7006
  Private Const ESTADO_ESTACION_SLIP_VALIDACION_SENSOR_ESPERA = 7008
  Private Const ESTADO_ESTACION_SELECCIONADA = 7010
  Private Const ESTADO_CAJON_DINERO = 7012
  Private Const ESTADO_TAPA = 7013
  Private Const IMPRESORA_CON_ERROR = 7014
  Private Const IMPRESORA_EN_LINEA = 7015
  Private Const ESTADO_CONEXION = 9003
  Private Const ERROR_ESTADO_CONEXION_IDLE = &H1
  ''' <summary>
  ''' Used both as the StringBuilder capacity and as the maximum length passed to the DLL, so the
  ''' two stay equal.
  ''' </summary>
  Private Const MAX_DESCRIPTION = 500
  Private Const MAX_ANSWER = 200
  Private Const MAX_COMMAND = 1000


  '
  'Propiedades comunes a todos los modelos de FP.
  'No depende de la conectividad física (Ethernet, Serie, USB)
  'No depende de sus dependencias de software (EpsonFiscalInterface)
  '
  Public LastCommand As UInt16
  Public FiscalStatus As UInt16
  Public PrinterStatus As UInt16

  Public ReturnCode As UInt16
  Public ReturnCodeDll As Integer
  Public FiscalMode As UInt16
  Public CertsOk As Boolean
  Public TechMode As Boolean
  Public FMMStatus As UInt16
  Public EJStatus As UInt16
  Public JournalOpen As Boolean
  Public Substate As UInt16
  Public DocInProgress As UInt16

  ''' <summary>
  ''' Holds the worker of whichever command is running; starting another command replaces it.
  ''' </summary>
  Private EnviarComandoThread As System.Threading.Thread
  Private Declare Function SetLog Lib "EpsonFiscalInterface.dll" (ByVal szUserPath As String, ByVal bUserAction As Byte) As Integer
  Private Declare Sub setComPort Lib "EpsonFiscalInterface.dll" (ByVal portnumber As Integer)
  Private Declare Function getComPort Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Sub setBaudRate Lib "EpsonFiscalInterface.dll" (ByVal baud As Integer)
  Private Declare Function getBaudRate Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function getState Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function getLastError Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function getFiscalStatus Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function getPrinterStatus Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function getReturnCode Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function getExtraFieldCount Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Sub GetAPIVersion Lib "EpsonFiscalInterface.dll" (ByVal version As System.Text.StringBuilder)
  Private Declare Sub OpenPort Lib "EpsonFiscalInterface.dll" ()
  Private Declare Sub ClosePort Lib "EpsonFiscalInterface.dll" ()
  Private Declare Sub Purge Lib "EpsonFiscalInterface.dll" ()
  Private Declare Sub AddDataField Lib "EpsonFiscalInterface.dll" (ByVal in_buffer As String, ByVal in_buffer_length As Integer)
  Private Declare Sub SendCommand Lib "EpsonFiscalInterface.dll" ()
  Private Declare Sub GetExtraField Lib "EpsonFiscalInterface.dll" (ByVal field_number As Integer, ByVal output_buffer As IntPtr, ByVal output_buffer_length As Integer, ByRef output_buffer_final_length As Integer)
  Private Declare Sub GetSentFrame Lib "EpsonFiscalInterface.dll" (ByVal output_buffer As IntPtr, ByVal output_buffer_length As Integer, ByRef output_buffer_final_length As Integer)
  Private Declare Sub GetReceivedFrame Lib "EpsonFiscalInterface.dll" (ByVal output_buffer As IntPtr, ByVal output_buffer_length As Integer, ByRef output_buffer_final_length As Integer)
  Private Declare Sub setProtocolType Lib "EpsonFiscalInterface.dll" (ByVal Protocol As Integer)
  Private Declare Function getProtocolType Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ConfigurarVelocidad Lib "EpsonFiscalInterface.dll" (ByVal velocidad As Integer) As Integer
  Private Declare Function ConfigurarPuerto Lib "EpsonFiscalInterface.dll" (ByVal puerto As String) As Integer
  Private Declare Function Conectar Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function Desconectar Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function Cancelar Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ComenzarLog Lib "EpsonFiscalInterface.dll" (ByVal incluir_tramas_bajo_nivel As Boolean) As Integer
  Private Declare Function DetenerLog Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function PausarLog Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ReanudarLog Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ConsultarUltimoError Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ConsultarDescripcionDeError Lib "EpsonFiscalInterface.dll" (ByVal nro_error As Integer, ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function ConsultarVersionDll Lib "EpsonFiscalInterface.dll" (ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer, ByRef mayor As Integer, ByRef menor As Integer) As Integer
  Private Declare Function ConsultarVersionEquipo Lib "EpsonFiscalInterface.dll" (ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer, ByRef mayor As Integer, ByRef menor As Integer) As Integer
  Private Declare Function ConsultarNumeroPuntoDeVenta Lib "EpsonFiscalInterface.dll" (ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function ConsultarNumeroComprobanteUltimo Lib "EpsonFiscalInterface.dll" (ByVal tipo_de_comprobante As String, ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function ConsultarNumeroComprobanteActual Lib "EpsonFiscalInterface.dll" (ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function ConsultarTipoComprobanteActual Lib "EpsonFiscalInterface.dll" (ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function ConsultarSubTotalBrutoComprobanteActual Lib "EpsonFiscalInterface.dll" (ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function ConsultarSubTotalNetoComprobanteActual Lib "EpsonFiscalInterface.dll" (ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function ConsultarEstado Lib "EpsonFiscalInterface.dll" (ByVal id_consulta As Integer, ByRef respuesta As Integer) As Integer
  Private Declare Function EstablecerEncabezado Lib "EpsonFiscalInterface.dll" (ByVal numero_encabezado As Integer, ByVal descripcion As String) As Integer
  Private Declare Function ConsultarEncabezado Lib "EpsonFiscalInterface.dll" (ByVal numero_encabezado As Integer, ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function EstablecerCola Lib "EpsonFiscalInterface.dll" (ByVal numero_cola As Integer, ByVal descripcion As String) As Integer
  Private Declare Function ConsultarCola Lib "EpsonFiscalInterface.dll" (ByVal numero_cola As Integer, ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function EstablecerFechaHora Lib "EpsonFiscalInterface.dll" (ByVal fecha_hora As String) As Integer
  Private Declare Function ConsultarFechaHora Lib "EpsonFiscalInterface.dll" (ByVal respuesta As System.Text.StringBuilder, ByVal respuesta_largo_maximo As Integer) As Integer
  Private Declare Function ImprimirAuditoria Lib "EpsonFiscalInterface.dll" (ByVal id_modificador As Integer, ByVal desde As String, ByVal hasta As String) As Integer
  Private Declare Function Descargar Lib "EpsonFiscalInterface.dll" (ByVal desde As String, ByVal hasta As String, ByVal path As String) As Integer
  Private Declare Function DescargarPeriodoPendiente Lib "EpsonFiscalInterface.dll" (ByVal path As String) As Integer
  Private Declare Function ConsultarFechaPrimerJornadaPendiente Lib "EpsonFiscalInterface.dll" (ByVal respuesta_fecha_pendiente As System.Text.StringBuilder, ByVal respuesta_fecha_pendiente_largo_maximo As Integer) As Integer
  ''' <summary>
  ''' A Declare without Alias binds to the DLL entry point with exactly this name, so the spelling
  ''' cannot be changed on this side alone.
  ''' </summary>
  Private Declare Function ConfimarDescarga Lib "EpsonFiscalInterface.dll" (ByVal hasta As String) As Integer
  Private Declare Function ConsultarDescargasSinConfirmar Lib "EpsonFiscalInterface.dll" (ByVal respuesta_hasta_fecha As System.Text.StringBuilder, ByVal respuesta_hasta_fecha_largo_maximo As Integer, ByVal respuesta_hasta_z As System.Text.StringBuilder, ByVal respuesta_hasta_z_largo_maximo As Integer) As Integer
  Private Declare Function CargarDatosCliente Lib "EpsonFiscalInterface.dll" (ByVal nombre_o_razon_social1 As String, ByVal nombre_o_razon_social2 As String, ByVal domicilio1 As String, ByVal domicilio2 As String, ByVal domicilio3 As String, ByVal id_tipo_documento As Integer, ByVal numero_documento As String, ByVal id_responsabilidad_iva As Integer) As Integer
  Private Declare Function CargarComprobanteAsociado Lib "EpsonFiscalInterface.dll" (ByVal descripcion As String) As Integer
  Private Declare Function AbrirComprobante Lib "EpsonFiscalInterface.dll" (ByVal id_tipo_documento As Integer) As Integer
  Private Declare Function CargarTextoExtra Lib "EpsonFiscalInterface.dll" (ByVal descripcion As String) As Integer
  Private Declare Function ImprimirItem Lib "EpsonFiscalInterface.dll" (ByVal id_modificador As Integer, ByVal descripcion As String, ByVal cantidad As String, ByVal precio As String, ByVal id_tasa_iva As Integer, ByVal ii_id As Integer, ByVal ii_valor As String, ByVal id_codigo As Integer, ByVal codigo As String, ByVal codigo_unidad_matrix As String, ByVal codigo_unidad_medida As Integer) As Integer
  Private Declare Function ImprimirTextoLibre Lib "EpsonFiscalInterface.dll" (ByVal descripcion As String) As Integer
  Private Declare Function CargarAjuste Lib "EpsonFiscalInterface.dll" (ByVal id_modificador As Integer, ByVal descripcion As String, ByVal monto As String, ByVal id_tasa_iva As Integer, ByVal codigo_interno As String) As Integer
  Private Declare Function CargarOtrosTributos Lib "EpsonFiscalInterface.dll" (ByVal codigo_otros_tributos As Integer, ByVal descripcion As String, ByVal monto As String, ByVal id_tasa_iva As Integer) As Integer
  Private Declare Function CargarPago Lib "EpsonFiscalInterface.dll" (ByVal id_modificador As Integer, ByVal codigo_forma_pago As Integer, ByVal cantidad_cuotas As Integer, ByVal monto As String, ByVal descripción_cupones As String, ByVal descripcion As String, ByVal descripcion_extra1 As String, ByVal descripcion_extra2 As String) As Integer
  Private Declare Function ImprimirSubtotal Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function CerrarComprobante Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ImprimirCierreX Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ImprimirCierreZ Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function CargarLogo Lib "EpsonFiscalInterface.dll" (ByVal path As String) As Integer
  Private Declare Function EliminarLogo Lib "EpsonFiscalInterface.dll" () As Integer
  ''' <summary>
  ''' A Declare without a charset keyword marshals String as ANSI, so the command text goes out in
  ''' the system code page.
  ''' </summary>
  Private Declare Function EnviarComando Lib "EpsonFiscalInterface.dll" (ByVal comando As String) As Integer
  Private Declare Function ObtenerCodigoRetorno Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ObtenerEstadoFiscal Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ObtenerEstadoImpresora Lib "EpsonFiscalInterface.dll" () As Integer
  Private Declare Function ObtenerRespuestaExtendida Lib "EpsonFiscalInterface.dll" (ByVal numero_campo As Integer, ByVal buffer_salida As IntPtr, ByVal largo_buffer_salida As Integer, ByRef largo_final_buffer_salida As Integer) As Integer
  '
  '   Funciones Globales
  '
  Private DLLVersion As String = ""
  Private AfterCommandShowInfoCallback As Boolean = True
  ''' <summary>
  ''' Ceres is 3 and the members after it follow on, so Vesta is 4, Jano 5 and Neptuno 6; None is 0.
  ''' </summary>
  Public Enum EnumFiscalPrinterVersion
    '
    '  Motores fiscales existentes:
    '
    None
    Ceres = 3
    Vesta
    Jano
    Neptuno
  End Enum
  '
  Public FiscalPrinterVersion As EnumFiscalPrinterVersion = EnumFiscalPrinterVersion.None
  Public CommPortAvailableDescription As String = "(Ninguno)"
  Public CommPortAvailable As Boolean = False
  Public LastCommandDLL As String = ""
  '
  Private unicodechars As String = "ñÑáéíóúüÜ¿¡ÁÉÍÓÚ"
  ''' <summary>
  ''' Paired by position with unicodechars: the character at index n there is sent as the entry at
  ''' index n here, so both strings must keep the same length and order. Chr maps each number
  ''' through the system ANSI code page, and the Declare calls marshal String as ANSI. These
  ''' characters therefore reach the DLL as the same byte values passed to Chr.
  ''' </summary>
  Private cp850 As String = Chr(164) + Chr(165) + Chr(160) + Chr(130) + Chr(161) + Chr(162) + Chr(163) + Chr(129) + Chr(154) + Chr(168) + Chr(173) + Chr(181) + Chr(144) + Chr(214) + Chr(224) + Chr(233)
  Public AppDirectory As String = ""
  Public AppName As String = ""
  '
  Private EnviarComandoData As String = ""
  Private EnviarComandoMsg As String = ""
  Private EnviarComandoMsgSuccess As Boolean = False

  Private MessageToShowTitle As String = ""
  Private MessageToShowBody As String = ""

  Private DescargarInicial As Integer = 0
  Private DescargarFinal As Integer = 0
  Private DescargarRuta As String = ""
  Private DescargaRespuestaFechaPrimerJornadaPendiente As String = ""
  Private DescargaConfirmarHasta As String = ""
  ''' <summary>
  ''' Handshake between the UI thread and a worker. It is set True before a worker starts and
  ''' cleared by the worker once its result is stored. The UI thread pumps messages for as long as
  ''' it is True.
  ''' </summary>
  Private EnviarComandoThreadisRunning As Boolean = False


  '
  '   Delegate de los botones
  '
  Public Delegate Sub DelegateEnviarComandoActualizarGUIMessageBox()
  Private CallBackDelegateEnviarComandoActualizarGUIMessageBox As DelegateEnviarComandoActualizarGUIMessageBox

  Public Delegate Sub DelegateEnviarComandoActualizarGUIStart()
  Private CallBackDelegateEnviarComandoActualizarGUIStart As DelegateEnviarComandoActualizarGUIStart

  Public Delegate Sub DelegateEnviarComandoActualizarGUIEnd()
  Private CallBackDelegateEnviarComandoActualizarGUIEnd As DelegateEnviarComandoActualizarGUIEnd

  Public Delegate Sub DelegateCallBackDelegateDLLNotFound()
  Private CallBackDelegateDLLNotFound As DelegateCallBackDelegateDLLNotFound

  Public Delegate Sub DelegateCallBackDelegateDLLOnCommunication()
  Private CallBackDelegateDLLOnCommunication As DelegateCallBackDelegateDLLOnCommunication

  '
  '   Funciones Globales
  '
  '
  Public Sub Init(ByVal GUIMessageBox As DelegateEnviarComandoActualizarGUIMessageBox, _
                  ByVal GUIStart As DelegateEnviarComandoActualizarGUIStart, _
                  ByVal GUIEnd As DelegateEnviarComandoActualizarGUIEnd, _
                  ByVal DLLnotFound As DelegateCallBackDelegateDLLNotFound, _
                  ByVal DLLOnCommunication As DelegateCallBackDelegateDLLOnCommunication)
    ' Stores the GUI callbacks, then sets port "0" at 115200 bps. A missing DLL is reported
    ' through DLLnotFound; any other exception from this setup is swallowed.
    CallBackDelegateEnviarComandoActualizarGUIMessageBox = GUIMessageBox
    CallBackDelegateEnviarComandoActualizarGUIStart = GUIStart
    CallBackDelegateEnviarComandoActualizarGUIEnd = GUIEnd
    CallBackDelegateDLLNotFound = DLLnotFound
    CallBackDelegateDLLOnCommunication = DLLOnCommunication
    '
    '   Configuracion inicial de la comunicacion
    '
    '
    Try
      ' ==============================================================================================
      ' El tipo de conectividad de todas las impresoras fiscales modernas (Ej: TM-HA, TM-L90, Argos, Ceres) 
      ' es USB y NO se usa un cable-puerto-serie. Por lo tanto el Verificador fiscal DEBE enviar la 
      ' configuracion del puerto COM = 0.
      ' Es decir: setComPort(0); NO LO PONEMOS MAS en 1 así podemos atender algún caso que vaya un cable USB, 
      ' en donde la impresora tena como tipo de conectividad el puerto COM.
      ' Por otro lado, está quedando obsoleta en todos los locales comerciales que cuentan con PC y a donde
      ' hay que imprimir un ticket, una factura, etc. Ese tipo de configuracion era cuando el POS tenia una 
      ' impresora fiscal conectada solo por cable puerto-serie.
      Dim com_port As String = "0"
      ConfigurarPuerto(com_port)
      ConfigurarVelocidad(115200)
      '
      ' ==============================================================================================
      '
      CommPortAvailableDescription = "USB"
      '
      ' ==============================================================================================
      '
    Catch ex As Exception

      If ex.GetType().FullName = "System.DllNotFoundException" Then
        MessageDLLNotFound()
      End If
    End Try
    '
    '   Directorio de la ejecucion de la aplicacion
    '
    AppDirectory = Directory.GetCurrentDirectory
    '
    '   Nombre de la aplicacion
    '
    AppName = Path.GetFileNameWithoutExtension(AppDomain.CurrentDomain.FriendlyName)
  End Sub

  Public Function RegistroDeEventosDeComunicacion_Activar() As Boolean
    'EXPORTA DLL
    'extern "C" INTERFACE_API int  ComenzarLog(int incluir_tramas_bajo_nivel);
    Dim retval As Integer = 0
    ' 0 starts the log without low-level frames.
    retval = ComenzarLog(0)
    '
    If retval = ERROR_NINGUNO Then
      Return True
    Else
      Return False
    End If
  End Function
  Public Function RegistroDeEventosDeComunicacion_Detener() As Boolean
    'EXPORTA DLL
    'extern "C" INTERFACE_API int  DetenerLog();
    Dim retval As Integer = 0
    retval = DetenerLog()
    '
    If retval = ERROR_NINGUNO Then
      Return True
    Else
      Return False
    End If
  End Function
  ''' <summary>
  ''' Marks the port available before Conectar, so only a failure clears it. &amp;H1000003 from
  ''' Conectar is accepted as success, like ERROR_NINGUNO, and no error box is shown.
  ''' </summary>
  Public Function Open() As Boolean
    '
    '   Mensaje de estado
    '
    CommPortAvailable = True
    Dim retval As Integer = Conectar()
    If retval = &H1000003 Then
      Return True
    ElseIf retval <> ERROR_NINGUNO Then
      CommPortAvailable = False
      MessageToShowTitle = "Error al intentar abrir el puerto"
      MessageToShowBody = "No se pudo abrir la conexión en el puerto seleccionado." & vbNewLine & "Inténtelo nuevamente y verifique que el equipo este encendido."
      CallBackDelegateEnviarComandoActualizarGUIMessageBox.Invoke()
      Return False
    End If
    Return True
  End Function
  ''' <summary>
  ''' Closes any open link, points the DLL at the port and speed, then probes with Conectar. On
  ''' success the port is closed again, so the function returns with CommPortAvailable False and the
  ''' next Send reopens it. It returns False when the probe fails or the DLL throws.
  ''' </summary>
  Public Function Config(ByVal com_port As String, ByVal baud_rate As Integer) As Boolean
    Dim retval As Integer
    '
    '   Comunicacion de la DLL con la impresora
    '
    '   com_port_index
    '   baud_rate_index
    '
    '       Desconectar por si la comunicacion ya está abierta
    '
    Dim com_num As String = ""
    Try
      Close()
    Catch
    End Try
    CommPortAvailableDescription = "(Ninguno)"
    '
    '   Indroduccion de los parametros
    '
    Try
      ' "USB" in any case maps to DLL port "0", and "COMn" maps to "n". Anything else goes to the
      ' DLL unchanged. A value shorter than three characters that is not "USB" makes Substring
      ' throw; that lands in the Catch and returns False.
      If com_port.Trim.ToUpper = "USB" Then
        Dim index As String = "0" 'nro de puerto en la ENUMERACION SELECCIONADA (USB-DLL vs COM-DLL) 
        ConfigurarPuerto(index)

      ElseIf (com_port.Trim.ToUpper.Substring(0, 3) = "COM") Then
        com_num = com_port.Trim.Substring(3)
        ConfigurarPuerto(com_num)

      Else
        'Caso opcion Ethernet.
        'Ej: "(1):000216A1FCAA".
        ConfigurarPuerto(com_port)

      End If
      ConfigurarVelocidad(baud_rate)
      '
      If IsNumeric(com_port) Then
        ' A plain number reached the DLL unchanged through the Else branch above, but it is
        ' labelled here as a COM port.
        CommPortAvailableDescription = "COM" & com_port & ", " & baud_rate.ToString & "bps"
      ElseIf (com_num <> "") Then
        CommPortAvailableDescription = "COM" & com_num & ", " & baud_rate.ToString & "bps"
      Else
        CommPortAvailableDescription = com_port
      End If
    Catch ex As Exception
      If ex.GetType().FullName = "System.DllNotFoundException" Then
        MessageDLLNotFound()
      End If
      Return False
    End Try

    Threading.Thread.Sleep(200)
    retval = Conectar()
    If retval = ERROR_NINGUNO Then
      Threading.Thread.Sleep(200)
      Close()
      Return True
    End If
    Threading.Thread.Sleep(200)
    Return False

  End Function
  ''' <summary>
  ''' Each DLL call has its own Try. A missing DLL or a failing Cancelar still reaches Desconectar
  ''' and still marks the port unavailable, which makes the next Send call Open.
  ''' </summary>
  Public Sub Close()
    Try
      Cancelar()
    Catch
    End Try
    Try
      Desconectar()
    Catch
    End Try
    CommPortAvailable = False
  End Sub
  Private Function Short2UShort(ByVal s As Short) As UInt16
    If s >= 0 Then
      Return Convert.ToUInt16(s)
    Else
      Return Convert.ToUInt16(System.UInt16.MaxValue + 1 + s)
    End If
  End Function
  ''' <summary>
  ''' Fills ReturnCode, ReturnCodeDll and the fields decoded from FiscalStatus. A nonzero argument
  ''' is used as the return code; zero means read it with getReturnCode. FiscalStatus bit layout:
  ''' 15-14 mode, 13 certificate error, 12 technical mode, 11-10 fiscal memory, 9-8 transaction
  ''' memory, 7 fiscal day open, 6-4 substate, 3-0 document in progress. For &amp;H8083 this gives
  ''' FiscalMode 2, CertsOk True, JournalOpen True, Substate 0 and DocInProgress 3.
  ''' </summary>
  Private Sub ParseStatus(Optional ByVal dll_codigo_de_retorno As Integer = 0)
    '
    '   
    '
    Dim retval As Integer
    If dll_codigo_de_retorno <> 0 Then
      retval = dll_codigo_de_retorno
    Else
      retval = getReturnCode()
    End If
    Dim fiscal_status As Integer = getFiscalStatus()
    Dim printer_status As Integer = getPrinterStatus()
    '
    '
    If retval > UInt16.MaxValue Then
      ' DLL codes are above 65535 and do not fit the UInt16 ReturnCode. ReturnCode therefore gets
      ' 65534, the "Error capturado por la DLL" entry of ReturnCodeString. The full code stays in
      ' ReturnCodeDll, which ReturnCodeHex and ReturnCodeString check first.
      ReturnCode = 65534
      ReturnCodeDll = retval
    Else
      ReturnCode = Convert.ToUInt16(retval)
      ReturnCodeDll = retval
    End If


    '
    '
    Try
      ' Convert.ToUInt16 throws for values outside 0..65535. An out-of-range status is fetched
      ' again through ObtenerEstadoFiscal and, if that also fails, set to UInt16.MaxValue. 65535
      ' turns on every field decoded below: FiscalMode reads 3, CertsOk False, TechMode True and
      ' DocInProgress 15.
      FiscalStatus = Convert.ToUInt16(fiscal_status)
    Catch
      Try
        FiscalStatus = Convert.ToUInt16(ObtenerEstadoFiscal())
      Catch
        FiscalStatus = System.UInt16.MaxValue
      End Try
    End Try

    Try
      PrinterStatus = Convert.ToUInt16(printer_status)
    Catch
      Try
        PrinterStatus = Convert.ToUInt16(ObtenerEstadoImpresora())
      Catch
        PrinterStatus = System.UInt16.MaxValue
      End Try
    End Try
    '
    '   Modo fiscal
    '
    '   0  Normal
    '   1  Auditoría por memoria fiscal
    '   2  Dispositivo Auditoría Fiscal
    '
    FiscalMode = (FiscalStatus And &HC000) >> 14

    '
    '   Estado de certificados digitales
    '
    If ((FiscalStatus And &H2000) >> 13) = 1 Then
      ' A set bit 13 means the certificates are not in order, so CertsOk is the inverse of that
      ' bit.
      CertsOk = False
    Else
      CertsOk = True
    End If

    '
    '   Modo Técnico
    '
    If ((FiscalStatus And &H1000) >> 12) = 1 Then
      TechMode = True
    Else
      TechMode = False
    End If

    '
    '   Estado de Memoria Fiscal (FMM/FM/MF)
    '
    FMMStatus = (FiscalStatus And &HC00) >> 10

    '
    '   Estado de Memoria de Transacciones (EJ/DTH/MT)
    '
    EJStatus = (FiscalStatus And &H300) >> 8

    '
    '   Estado de jornada fiscal
    '
    If ((FiscalStatus And &H80) >> 7) = 1 Then
      JournalOpen = True
    Else
      JournalOpen = False
    End If

    '
    '   Subestado
    '
    Substate = (FiscalStatus And &H70) >> 4
    '
    '   Estado de documento
    '
    DocInProgress = FiscalStatus And &HF

  End Sub
  ''' <summary>
  ''' Builds the pipe-separated command text and runs EnviarComando on a worker thread. It pumps the
  ''' message loop until the worker clears EnviarComandoThreadisRunning. Only one command can be in
  ''' flight: EnviarComandoData, EnviarComandoMsg and the status fields each hold a single value.
  ''' Returns True only when the parsed ReturnCode is zero.
  ''' </summary>
  Private Function Send(ByVal comando As UInt16, ByVal extension As UInt16, ByVal ParamArray list() As Object) As Boolean
    '
    MessageDLLOnCommunication()
    System.Threading.Thread.Sleep(0)
    Dim i As Integer
    Dim r As Integer
    Dim estado_local As Integer
    '
    '   Todo lo que sigue son efectos secundarios porque la funcion no hace nada. 
    '   La rutina fuerza el estado online de la libreria
    '
    Try
      r = ConsultarEstado(ESTADO_CONEXION, estado_local)
    Catch ex As Exception

      If ex.GetType().FullName = "System.DllNotFoundException" Then
        MessageDLLNotFound()
      End If
      Return False
    End Try
    Dim error_o_estado_local As Boolean = False
    '
    '   Desconectado desde el inicio
    '
    If r <> 0 Then
      '
      '   Por cualquier cosa que provoque un error en el metodo ConsultarEstado. Es distinto a un estado del tipo "Bloqueada", "USB-Ocupada" ,etc.
      '
      error_o_estado_local = True
    End If
    '
    '   Desconectada despues de la primer utilizacion
    '
    If CommPortAvailable = False Then
      error_o_estado_local = True
    End If
    '
    '   Proceso de conexión, si es necesario
    '
    If error_o_estado_local Then
      ' A failed status query, or a port already marked closed, forces a new Conectar through
      ' Open. If that fails, the status is parsed from the query result r. The function then
      ' returns before any command text is built or sent.
      If Open() = False Then
        ParseStatus(r)
        EnviarComandoMsgSuccess = False
        EnviarComandoMsg = "Error al intentar abrir el puerto"
        If AfterCommandShowInfoCallback Then
          CallBackDelegateEnviarComandoActualizarGUIEnd.Invoke()
        End If
        Return False
      End If
    Else
      ' Only estado_local 0 triggers Open here. Value 1 falls through and the command is sent
      ' anyway.
      Select Case estado_local
        Case 0
          'Conectar si no estamos ya conectados
          If Open() = False Then
            Return False
          End If
        Case 1
          'Puerto ocupado por otro proceso.
        Case 2
          'Nunca debería reportar.
      End Select
    End If

    ' GetDLLversion asks the DLL only until it gets a non-empty answer; after that it returns at
    ' once.
    GetDLLversion()
    LastCommand = comando
    EnviarComandoData = ""
    ' The command and the extension go as four uppercase hex digits, followed by one "|field" per
    ' list item. Send(&H509, 0, 3) produces "0509|0000|3". The number of list items is the number
    ' of fields the device receives. Codes &H203 and &H204 in ReturnCodeString describe too many
    ' and too few fields.
    EnviarComandoData = EnviarComandoData & String.Format("{0:X4}", comando)
    EnviarComandoData = EnviarComandoData & "|" & String.Format("{0:X4}", extension)
    '
    Dim is_nothing As Boolean = True
    If list.Length > 0 Then
      For i = LBound(list) To UBound(list)
        is_nothing = True
        ' A Nothing item becomes an empty field, the same as passing "". Any other value goes
        ' through ToString, so integers travel as decimal text.
        If list(i) IsNot Nothing Then
          is_nothing = False
        End If
        If is_nothing Then
          EnviarComandoData = EnviarComandoData & "|"
        Else
          EnviarComandoData = EnviarComandoData & "|" & list(i).ToString
        End If
      Next
    End If
    '
    ' Actualizacion GUI (Msg Cartel)
    '
    If AfterCommandShowInfoCallback Then
      EnviarComandoMsg = "Enviando comando: " & Hex(LastCommand).PadLeft(4, "0")
      CallBackDelegateEnviarComandoActualizarGUIStart.Invoke()
    End If
    'Habilitación de la comunicacion a la impresora (puerto serie, usb o ethernet)
    EnviarComandoThreadisRunning = True
    ' The flag was set True just above, before Start. The wait loop below therefore cannot see a
    ' stale False and return before the worker has run.
    EnviarComandoThread = New System.Threading.Thread(AddressOf EnviarComandoThreadSegundoPlano)
    EnviarComandoThread.IsBackground = True
    EnviarComandoThread.Start()
    ' DoEvents keeps the window painting while the worker blocks inside EnviarComando. A handler
    ' that runs here and calls Send again overwrites the shared command fields of the command
    ' still in flight.
    While (EnviarComandoThreadisRunning = True)
      Windows.Forms.Application.DoEvents()
    End While
    '
    ' Actualizacion GUI (Msg Cartel)
    '
    If AfterCommandShowInfoCallback Then
      CallBackDelegateEnviarComandoActualizarGUIEnd.Invoke()
    End If
    System.Threading.Thread.Sleep(0)
    EnviarComandoThread.Abort()
    '
    AfterCommandShowInfoCallback = True
    ' AfterCommandShowInfoCallback has just been set back to True. A caller that set it False to
    ' hide GUI messages therefore covers only this one command. Helpers that send several commands
    ' in a row show the messages of all but the first.
    If (ReturnCode <> ERROR_NINGUNO) Then
      Return False
    End If
    Return True
  End Function
  Private Function Send_usando_dll_de_bajo_nivel_CODIGO_NO_UTILIZADO_QUEDA_COMO_EJEMPLO(ByVal comando As UInt16, ByVal extension As UInt16, ByVal ParamArray list() As Object) As Boolean
    '
    Dim i As Integer
    Dim r As Integer
    Dim estado_local As Integer
    '
    '   Todo lo que sigue son efectos secundarios porque la funcion no hace nada. 
    '   La rutina fuerza el estado online de la libreria
    '
    r = ConsultarEstado(ESTADO_CONEXION, estado_local)
    If r <> 0 Then
      '
      '   Desconectado desde el inicio
      '
      If Open() = False Then
        ParseStatus(r)
        Return False
      End If
    Else
      Select Case estado_local
        Case 0
          'Conectar si no estamos ya conectados
          If Open() = False Then
            Return False
          End If
        Case 1
          'Puerto ocupado por otro proceso.
        Case 2
          'Nunca debería reportar.
      End Select
    End If
    '
    LastCommand = comando
    '
    '=====================================================================================================================================
    '=====================================================================================================================================
    '   Codigo que solo compilaria bajo .NET SI Y SOLO SI la DLL incluye las definiciones
    '   de comando directo de la serie 3
    '
    '
    '   Comienzo del request y los flags
    '
    Purge()
    '
    Dim data As String
    data = Chr((comando And &HFF00) >> 8) & Chr(comando And &HFF)
    AddDataField(data, Len(data))
    data = Chr((extension And &HFF00) >> 8) & Chr(extension And &HFF)
    AddDataField(data, Len(data))
    '
    '   Parámetros variables (Aquí está la variabilidad de los datos)
    '
    For i = LBound(list) To UBound(list)
      If list(i).GetType Is Nothing Then
        data = ""
        AddDataField(data, 0)
      Else
        data = list(i).ToString
        AddDataField(data, list(i).ToString.Length)
      End If
    Next
    EnviarComandoMsg = "Enviando comando: " & Hex(LastCommand).PadLeft(4, "0")
    CallBackDelegateEnviarComandoActualizarGUIStart.Invoke()
    EnviarComandoThreadisRunning = True
    EnviarComandoThread = New System.Threading.Thread(AddressOf EnviarComandoThreadSegundoPlano)
    EnviarComandoThread.IsBackground = True
    EnviarComandoThread.Start()
    While (EnviarComandoThreadisRunning = True)
      Windows.Forms.Application.DoEvents()
    End While
    CallBackDelegateEnviarComandoActualizarGUIEnd.Invoke()
    System.Threading.Thread.Sleep(0)
    EnviarComandoThread.Abort()
    Return True
  End Function
  ''' <summary>
  ''' Runs on the worker thread. In every branch EnviarComandoThreadisRunning goes False only after
  ''' ParseStatus and the message are written, because Send reads ReturnCode as soon as the flag
  ''' drops. A nonzero result from EnviarComando is a DLL code and is handed to ParseStatus. A zero
  ''' result means the frame went through, so the printer's own return code is read instead.
  ''' </summary>
  Public Sub EnviarComandoThreadSegundoPlano()
    '
    EnviarComandoMsgSuccess = False
    Dim SendResult As Integer = EnviarComando(EnviarComandoData)
    If SendResult <> ERROR_NINGUNO Then
      '
      '   Por cualquier cosa que provoque un error en el metodo ConsultarEstado. Es distinto a un estado del tipo "Bloqueada", "USB-Ocupada" ,etc.
      '
      ParseStatus(SendResult)
      If AfterCommandShowInfoCallback Then
        EnviarComandoMsg = "Código de retorno: " & ReturnCodeHex() & " - " & ReturnCodeString() & " - " & "Comando: " & Hex(LastCommand).PadLeft(4, "0")
      End If

      EnviarComandoThreadisRunning = False
    Else
      ParseStatus(0)
      If ReturnCode <> 0 Then
        If AfterCommandShowInfoCallback Then
          EnviarComandoMsg = "Código de retorno: " & ReturnCodeHex() & " - " & ReturnCodeString() & " - " & "Comando: " & Hex(LastCommand).PadLeft(4, "0")
        End If

        EnviarComandoThreadisRunning = False
      Else
        If AfterCommandShowInfoCallback Then
          EnviarComandoMsg = "Comando exitoso: " & Hex(LastCommand).PadLeft(4, "0")
        End If
        EnviarComandoMsgSuccess = True

        EnviarComandoThreadisRunning = False

      End If
    End If
  End Sub
  ''' <summary>
  ''' Any nonzero result from the DLL yields "", so a missing or failed field reads as empty.
  ''' GetBoolExtraField then returns False, and GetIntExtraField throws.
  ''' </summary>
  Private Function GetExtraFieldString(ByVal numero_campo_salida As Integer) As String
    Dim rc As Integer = 0
    Dim respuesta As String = ""
    rc = ObtenerCampoSalida_TipoString(numero_campo_salida, respuesta)
    If rc <> ERROR_NINGUNO Then
      respuesta = ""
    End If
    Return respuesta
  End Function
  ''' <summary>
  ''' The answer is read into a 64 KB unmanaged buffer, cut to the length the DLL reports, and the
  ''' buffer is freed before returning.
  ''' </summary>
  Private Function ObtenerCampoSalida_TipoString(ByVal numero_campo_salida As Integer, ByRef respuesta As String) As Integer
    Dim retval As Integer
    Dim piUnmanagedString As IntPtr
    Dim output_buffer_final_length As Integer
    '
    piUnmanagedString = System.Runtime.InteropServices.Marshal.AllocHGlobal(65536)
    retval = ObtenerRespuestaExtendida(numero_campo_salida, piUnmanagedString, 65536, output_buffer_final_length)
    respuesta = System.Runtime.InteropServices.Marshal.PtrToStringAnsi(piUnmanagedString, output_buffer_final_length)
    System.Runtime.InteropServices.Marshal.FreeHGlobal(piUnmanagedString)
    Return retval
  End Function
  Private Function ObtenerCampoSalida_TipoBuffer(ByVal numero_campo_salida As Integer, ByRef respuesta As Byte()) As Integer
    Dim retval As Integer
    Dim piUnmanagedBuffer As IntPtr
    Dim output_buffer_final_length As Integer
    '
    piUnmanagedBuffer = System.Runtime.InteropServices.Marshal.AllocHGlobal(65536)
    retval = ObtenerRespuestaExtendida(numero_campo_salida, piUnmanagedBuffer, 65536, output_buffer_final_length)
    System.Runtime.InteropServices.Marshal.Copy(piUnmanagedBuffer, respuesta, 0, output_buffer_final_length)
    System.Runtime.InteropServices.Marshal.FreeHGlobal(piUnmanagedBuffer)
    Return retval
  End Function
  ''' <summary>
  ''' Overloads the declared DLL procedure of the same name by argument count. One-argument calls
  ''' resolve here and read through ObtenerRespuestaExtendida.
  ''' </summary>
  Private Function GetExtraField(ByVal FieldNum As Integer) As String
    Return GetExtraFieldString(FieldNum)
  End Function
  ''' <summary>
  ''' Convert.ToUInt32 throws FormatException on an empty or non-numeric field and OverflowException
  ''' on a negative one. Callers that need a fallback wrap this call in Try. The value comes back as
  ''' decimal text.
  ''' </summary>
  Private Function GetIntExtraField(ByVal FieldNum As Integer) As String
    Return CStr(Convert.ToUInt32(GetExtraFieldString(FieldNum)))
  End Function
  ''' <summary>
  ''' Only an exact "S" is True; lowercase or padded values read as False.
  ''' </summary>
  Private Function GetBoolExtraField(ByVal FieldNum As Integer) As Boolean
    If (GetExtraField(FieldNum) = "S") Then
      Return True
    Else
      Return False
    End If
  End Function
  ''' <summary>
  ''' Replaces each character found in oldCP by the character at the same index in newCP and copies
  ''' every other character unchanged. Both directions use the same two tables.
  ''' </summary>
  Private Function ConvertCodePage(ByVal oldCP As String, ByVal newCP As String, ByVal srcstr As String) As String
    Dim Index As Integer
    Dim dststr As String = ""
    '
    For i As Integer = 0 To srcstr.Length - 1
      Index = oldCP.IndexOf(srcstr(i))
      If Index <> -1 Then
        dststr = dststr + newCP(Index)
      Else
        dststr = dststr + srcstr(i)
      End If
    Next
    '
    Return dststr
  End Function
  Private Function ConvertStringToRichText(ByVal srcstr As String) As String
    Dim fmask As Integer
    Dim richStr As String
    Dim mask As Integer
    Dim reading As Integer
    Dim exclam As Boolean
    Dim found As Boolean
    '
    If srcstr = Nothing Then
      ' In Visual Basic, comparing a String with = Nothing is also True for "", so empty input
      ' comes back unchanged as well.
      Return srcstr
    End If
    srcstr = ConvertCodePage(unicodechars, cp850, srcstr)

    fmask = 0

    richStr = ""
    For i As Integer = 0 To srcstr.Length - 1
      If srcstr(i) = "@" AndAlso i + 1 < srcstr.Length Then
        reading = 1
        exclam = False
        found = True
        If srcstr(i + 1) = "!" AndAlso i + 2 < srcstr.Length Then
          reading = 2
          exclam = True
        End If
        Select Case srcstr(i + reading)
          Case "b"
            mask = 1
          Case "u"
            mask = 2
          Case "i"
            mask = 16
          Case "h"
            mask = 8
          Case "w"
            mask = 4
          Case "c"
            mask = 32
          ' An unknown letter keeps the "@" and skips the character after it. "@@" therefore
          ' yields a single "@", which undoes the doubling done by ConvertRichTextToString.
          Case Else
            richStr = richStr + srcstr(i)
            i = i + reading
            found = False
        End Select
        If found Then
          If exclam Then
            ' And &HFF keeps the mask a single byte, so Chr receives a value from 0 to 255.
            fmask = fmask And (Not mask) And &HFF
          Else
            fmask = fmask Or mask
          End If
          richStr = richStr + Chr(27)
          richStr = richStr + Chr(fmask)
          i = i + reading
        End If
      Else
        richStr = richStr + srcstr(i)
      End If
    Next

    Return richStr
  End Function
  ''' <summary>
  ''' True when OldValue and NewValue differ under Mask. OldValue 1, NewValue 3 and Mask 2 give
  ''' True.
  ''' </summary>
  Private Function IsBitChanged(ByVal OldValue As Integer, ByVal NewValue As Integer, ByVal Mask As Integer) As Boolean
    If ((OldValue And Mask) Xor (NewValue And Mask)) Then
      Return True
    End If
    Return False
  End Function
  Private Function GetStyleString(ByVal NewValue As Integer, ByVal Mask As Integer) As String
    Dim aux As String = "@"
    If ((NewValue And Mask) = 0) Then
      aux = aux & "!"
    End If
    Select Case Mask
      Case 1
        aux = aux & "b"
      Case 2
        aux = aux & "u"
      Case 16
        aux = aux & "i"
      Case 8
        aux = aux & "h"
      Case 4
        aux = aux & "w"
      Case 32
        aux = aux & "c"
    End Select
    Return aux
  End Function
  Private Function ConvertRichTextToString(ByVal srcstr As String) As String
    Dim OldValue As Integer
    Dim NewValue As Integer
    Dim text As String
    '
    '
    If srcstr = Nothing Then
      Return srcstr
    End If
    '
    '   Inicializacion de variables
    '
    OldValue = 0
    text = ""
    For i As Integer = 0 To srcstr.Length - 1
      If srcstr(i) = Chr(27) Then
        i = i + 1
        NewValue = Asc(srcstr(i))
        For mask As Integer = 0 To 5
          Dim bit_mask As Integer = 1 << mask
          If IsBitChanged(OldValue, NewValue, bit_mask) Then
            text = text + GetStyleString(NewValue, bit_mask)
          End If
        Next
        OldValue = NewValue
      Else
        If srcstr(i) = "@" Then
          text = text + "@"
        End If
        text = text + srcstr(i)
      End If
    Next
    '
    '   Asigna un valor de retorno.
    '
    text = ConvertCodePage(cp850, unicodechars, text)

    Return text
  End Function

#Region "User Level methods"
  ''' <summary>
  ''' Returns the index of the first speed that answers a status command, from 0 for 9600 to 4 for
  ''' 115200, or -1 if none does.
  ''' </summary>
  Public Function SearchSerialBaudRate(ByVal PortIndex As String) As Integer
    Dim BaudRate(5) As Integer
    Dim i As Integer

    BaudRate(0) = 9600
    BaudRate(1) = 19200
    BaudRate(2) = 38400
    BaudRate(3) = 57600
    BaudRate(4) = 115200

    For i = 0 To 4
      If (TryConnection(PortIndex, BaudRate(i)) = True) Then
        Return i
      End If
      ' The port could not be set up at all (the DLL threw), so no other speed will answer
      If CommPortAvailableDescription = "(Ninguno)" Then
        Return -1
      End If
    Next

    Return -1

  End Function
  Public Function TryConnection(ByVal PortNumber As String, ByVal BaudRateNumber As Integer) As Boolean

    If Config(PortNumber, BaudRateNumber) = True Then
      If GetStatus() = True Then
        Return True
      End If
    End If
    Return False

  End Function
  Public Function GetStatus() As Boolean
    Return Send(1, 0)
  End Function
  ''' <summary>
  ''' The extension is not the index: 0 sends 2, 1 sends 1 and 2 sends 0. Indexes 3 and 4 pass
  ''' through unchanged, and any other index sends 0.
  ''' </summary>
  Public Function ConfigBaudRate(ByVal BaudRateIndex As Integer) As Boolean
    Dim BaudRate As UInt16

    BaudRate = 0

    Select Case BaudRateIndex
      Case 0
        BaudRate = 2
      Case 1
        BaudRate = 1
      Case 2
        BaudRate = 0
      Case 3
        BaudRate = 3
      Case 4
        BaudRate = 4
    End Select

    Return Send(10, BaudRate)

  End Function
  Public Function ZClose() As Boolean
    Return Send(&H801, 0)
  End Function
  Public Sub XClose()
    Send(&H802, &HC21)
  End Sub
#End Region
#Region "Press-button: AUDIT"
  Public Sub AuditGeneral()
    Dim started As Boolean = False
    started = DLLGuiStart("ImprimirAuditoria()")
    If started = False Then
      Exit Sub
    End If
    Try
      EnviarComandoThreadisRunning = True
      EnviarComandoThread = New System.Threading.Thread(AddressOf AuditGeneralThreadSegundoPlano)
      EnviarComandoThread.IsBackground = True
      EnviarComandoThread.Start()
    Catch
      DLLGuiError()
    End Try
    DLLGuiEnd()
  End Sub
  Private Sub AuditGeneralThreadSegundoPlano()
    Try
      Dim dll_error As Integer = 0

      ' Summary audit; both range bounds go to the DLL as text.
      dll_error = ImprimirAuditoria(ID_MODIFICADOR_AUDITORIA_RESUMIDA, "1", "9999")
      DLLGuiUpdate(dll_error)
    Catch ex As Exception
      DLLGuiError()
    End Try
  End Sub

#End Region
#Region "Press-button: TICKET"
  ''' <summary>
  ''' Sends one field per text line followed by six empty fields. The length of the list is the
  ''' field count &amp;HE30 receives.
  ''' </summary>
  Public Sub FullNFR()
    Send(&HE30, 4, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, TNF, "", "", "", "", "", "")
  End Sub
  Public Sub PrintFiscalizeReport()
    Send(&H507, 1)
  End Sub
  Public Sub TechTicket()
    '
    ' =======================================================================================================================
    '
    Send(&H210, &H0)
  End Sub
  Public Sub TicketOpen()
    Send(&HA01, 0)
  End Sub
  Public Sub TicketItem()
    ' Sends fifteen fields in this order: four extra descriptions, the main description, quantity,
    ' unit price, VAT rate, four empty fields, the internal code, CODMED, and one empty field.
    ' TicketInvoiceItem and CreditNoteItem send the same list with their own command.
    Send(&HA02, 0, DE1, DE2, DE3, DE4, DPPAL, CANT, PUNI, TIVA, "", "", "", "", CODINT, CODMED, "")
  End Sub
  Public Sub TicketClose()
    Send(&HA06, 1, "", "", "", "", "", "", "")
  End Sub
#End Region
#Region "Press-button: TIQUE FACTURA A"
  Public Sub TicketInvoiceOpen()
    Dim tipo_de_documento As String = "D"
    Dim responsabilidad_ante_el_iva_del_receptor As String = "F"
    Send(&HB01, 0, "Nombre cliente", "", "Domicilio cliente", "", "", tipo_de_documento, "", responsabilidad_ante_el_iva_del_receptor, "", "", "", "")
  End Sub
  Public Sub TicketInvoiceItem()
    Send(&HB02, 0, DE1, DE2, DE3, DE4, DPPAL, CANT, PUNI, TIVA, "", "", "", "", CODINT, CODMED, "")
  End Sub
  Public Sub TicketInvoiceClose()
    ' Imprime el total del ticket.
    ' Para ver cual va en cada Modelo, ver Protocolo de Comunicaciones
    Send(&HB06, 1, "", "", "", "", "", "")
  End Sub
#End Region
#Region "Press-button: DEBIT NOTE"
  Public Sub DebitNoteOpen()
    ' Tique Factura A abierto con el Flag "J" (modo de tarjeta no fiscal).
    ' 0  Tique.
    ' 1  Tique factura A.
    ' 2  Tique factura B.
    ' 3  Tique nota de crédito A.
    ' 4  Tique nota de crédito B.
    ' 5  Tique nota de débito A.
    ' 6  Tique nota de débito B.
    ' 26 Tique factura M.
    ' 27 Tique nota de crédito M.
    ' 28 Tique nota de débito M.
    ' 29 Tique factura E.
    ' 30 Tique nota de crédito E.
    ' 31 Tique nota de débito E.
    ' 33 Tique factura T.
    ' 34 Tique nota de crédito T.
    ' 35 Tique nota de débito T.
    '
    ' Flags        Id               Meaning
    '              0x0000           Fiscal card mode
    '              0x2000 J         Non-fiscal card mode
    Dim tipo_de_documento As String = "D"
    Dim responsabilidad_ante_el_iva_del_receptor As String = "F"
    ' Same frame as TicketInvoiceOpen with extension &H2000. DebitNoteItem and DebitNoteClose use
    ' the invoice commands &HB02 and &HB06 on the document opened here.
    Send(&HB01, &H2000, "Nombre cliente", "", "Domicilio cliente", "", "", tipo_de_documento, "", responsabilidad_ante_el_iva_del_receptor, "", "", "", "")
  End Sub
  Public Sub DebitNoteItem()
    TicketInvoiceItem()
  End Sub
  Public Sub DebitNoteClose()
    TicketInvoiceClose()
  End Sub
#End Region
#Region "Press-button: CREDIT NOTE"
  Public Sub CreditNoteOpen()
    Dim tipo_de_documento As String = "D"
    Dim responsabilidad_ante_el_iva_del_receptor As String = "F"
    Send(&HD01, 0, "Nombre cliente", "", "Domicilio cliente", "", "", tipo_de_documento, NDNI, responsabilidad_ante_el_iva_del_receptor, "", "", "", "082-99998-00000001")

  End Sub
  Public Sub CreditNoteItem()
    ' El comando imprimir item pide de entrada 15 campos
    Send(&HD02, 0, DE1, DE2, DE3, DE4, DPPAL, CANT, PUNI, TIVA, "", "", "", "", CODINT, CODMED, "")
  End Sub
  Public Sub CreditNotePayment()
    'Pagos
    Send(&HD05, 0, "", "", "", "", "", "8", "1")
  End Sub
  Public Sub CreditNoteClose()
    ' Imprime el total del ticket.
    ' Para ver cual va en cada Modelo, ver Protocolo de Comunicaciones
    Send(&HD06, 1, "", "", "", "", "", "", "2")
  End Sub
#End Region
#Region "Press-button: CANCEL"
  ''' <summary>
  ''' Sends every cancel command whatever is open, and a failure does not stop the rest. The list
  ''' includes &amp;H8F6, the abort Reprint uses, and &amp;H439, the abort RenovarCertCF
  ''' uses. GetStatus at the end refreshes the status fields after the cancels.
  ''' </summary>
  Public Sub CancelAll()
    'DNFH
    Send(&H253, 0)
    Send(&H413, 0)
    Send(&H433, 0)
    Send(&H439, 0)
    Send(&H443, 0)
    Send(&H453, 0)
    Send(&H43D, 0)
    Send(&H533, 0)
    Send(&H816, 0)
    Send(&H8F6, 0)
    Send(&H972, 0)
    Send(&HA07, 0)
    Send(&HB07, 0)
    Send(&HD07, 0)
    Send(&HE06, 1)
    Send(&H1007, 0)

    'Limpia el estado secundario durante o despues de un comando cancelado.
    Try
      Cancelar()
    Catch
    End Try

    ' Update status
    ' Así vemos el estado RTP y FP y flags de la impresora
    GetStatus()
  End Sub
#End Region
#Region "Press-button: FISCAL DATA"
  ' Configuración de datos fiscales
  Public Sub SetDateTime()
    ' The date goes as ddMMyy and the time as HHmmss, both taken from the PC clock.
    Send(&H501, 0, Date.Now.ToString("ddMMyy"), Date.Now.ToString("HHmmss"))
  End Sub
#End Region
#Region "Press-button: EVENTS"
  Public Sub SetPIDusb(ByVal pid As String)
    Dim c As UShort = 0
    ' Only the exact text "0x0201" selects extension 1; anything else sends 0.
    If pid = "0x0201" Then
      c = 1
    End If
    Send(&HF, c)

  End Sub
  ''' <summary>
  ''' Runs a three-command download: startcmd once, then nextcmd repeatedly, appending each answer's
  ''' field 1 until field 2 stops reading "S", then endcmd. The command codes are declared As
  ''' String, so &amp;H250 arrives as "592" and converts back to 592 inside Send. A failed start
  ''' skips both the loop and endcmd and returns "".
  ''' </summary>
  Private Function GetFile(ByVal startcmd As String, ByVal nextcmd As String, ByVal endcmd As String, Optional ByVal startcmd_first_parameter As String = "") As String
    Dim eventsstr As String = ""
    Dim rc As Boolean = True
    Dim lastpacket As Boolean = True
    '
    '
    If (startcmd_first_parameter = "") Then
      ' An empty startcmd_first_parameter sends the start command with no fields at all.
      If rc Then rc = Send(startcmd, 0)
    Else
      If rc Then rc = Send(startcmd, 0, startcmd_first_parameter)
    End If
    If rc Then
      While lastpacket
        If rc Then rc = Send(nextcmd, 0)
        eventsstr = eventsstr + GetExtraField(1)
        lastpacket = GetBoolExtraField(2)
      End While
    End If
    If rc Then
      rc = Send(endcmd, 0)
    End If

    Return eventsstr
  End Function
  Public Function GetEvents() As String
    Return GetFile(&H250, &H251, &H252, "")
  End Function
  ''' <summary>
  ''' LineNum goes as a decimal field, and the answer is converted back from the printer's rich
  ''' text.
  ''' </summary>
  Public Function GetHeader(ByVal LineNum As Integer) As String
    Dim s As String
    '
    Send(&H509, 0, LineNum)
    s = ConvertRichTextToString(GetExtraField(1))
    '
    Return s
  End Function
  Public Function GetTrailer(ByVal LineNum As Integer) As String
    Dim s As String
    '
    Send(&H50B, 0, LineNum)
    s = ConvertRichTextToString(GetExtraField(1))
    '
    Return s
  End Function
  ''' <summary>
  ''' The line is converted to the printer's rich text and code page before sending.
  ''' </summary>
  Public Sub SetHeader(ByVal LineNum As Integer, ByVal Line As String)
    '
    Send(&H508, 0, LineNum, ConvertStringToRichText(Line))
  End Sub
  Public Sub SetTrailer(ByVal LineNum As Integer, ByVal Line As String)
    '
    Send(&H50A, 0, LineNum, ConvertStringToRichText(Line))
  End Sub
#End Region
#Region "Press-button: UNIFISCAL DOWNLOAD"
  Public Function GetSAF() As String
    Return GetFile(&H440, &H441, &H442, "")
  End Function
  ''' <summary>
  ''' Ceres always runs the full download. Other versions in FiscalMode 3 send only the start
  ''' command and return "". FiscalMode reflects the last parsed status; it is 3 when both mode bits
  ''' are set and also after ParseStatus fell back to UInt16.MaxValue.
  ''' </summary>
  Public Function GetSBF() As String
    Dim fiscal_mode_3 As Boolean = False
    If FiscalMode = 3 Then
      fiscal_mode_3 = True
    End If
    Select Case FiscalPrinterVersion
      Case EnumFiscalPrinterVersion.Ceres
        Return GetFile(&H410, &H411, &H412, "")
    End Select
    If fiscal_mode_3 Then
      Send(&H410, 0)
      Return ""
    Else
      Return GetFile(&H410, &H411, &H412, "")
    End If
  End Function
#End Region
#Region "Press-button: SET A.F.I.P. CERTIFICATION (culminacion de alta fiscal digital)"
  ''' <summary>
  ''' Sends caf in slices of at most 1024 characters between &amp;H450 and &amp;H452; 2500
  ''' characters go as 1024, 1024 and 452. An empty string still sends one empty &amp;H451. Once a
  ''' Send fails, the later slices and &amp;H452 are not sent.
  ''' </summary>
  Public Sub SetCAF(ByVal caf As String)
    Dim rc As Boolean = True
    '
    If rc Then
      rc = Send(&H450, 0)
    End If
    '
    Dim lastpacket As Boolean = True
    Dim packet As String
    While lastpacket
      If caf.Length > 1024 Then
        packet = caf.Substring(0, 1024)
        caf = caf.Substring(1024, caf.Length - 1024)
      Else
        packet = caf.Substring(0, caf.Length)
        lastpacket = False
      End If
      If rc Then rc = Send(&H451, 0, packet)
    End While
    '
    If rc Then
      rc = Send(&H452, 0)
    End If
  End Sub
  ''' <summary>
  ''' cert_type selects the extension of the request: "cf" sends 0, "cc" 4 and "ssl_comm" 8;
  ''' anything else returns False without sending. The codes are &amp;H436 for the request,
  ''' &amp;H437 for data, &amp;H438 for close and &amp;H439 for abort. Any failure after the request
  ''' sends the abort.
  ''' </summary>
  Public Function RenovarCertCF(ByVal cert_fullname As String, ByVal cert_type As String) As Boolean
    '
    '   Probar cargar un certificado
    '
    Dim rc As Boolean = True
    Dim extension As UInt16 = 0
    Try
      If (cert_type.ToLower.Trim = "cf") Then
        extension = 0
      ElseIf (cert_type.ToLower.Trim = "cc") Then
        extension = 4
      ElseIf (cert_type.ToLower.Trim = "ssl_comm") Then
        extension = 8
      Else
        Return False
      End If
      '
      '   Pedido de solicitud de certificado
      '
      rc = Send(&H436, extension)
      If rc = False Then
        Return False
      End If
      '
      '   Carga del certificado
      '
      Dim cert_reader As StreamReader = New System.IO.StreamReader(cert_fullname)
      Dim cert As String = cert_reader.ReadToEnd()
      ' Length and the 2048 slice size count characters after StreamReader decoding, not file
      ' bytes. 5000 characters go as 2048, 2048 and 904. An empty file sends no data packet and
      ' goes straight to the close command.
      Dim cert_byte_count As Integer = cert.Length
      Dim cert_byte_count_acumulate As Integer = 0
      While (cert_byte_count > 0)
        Dim needed_byte_count As Integer = Math.Min(cert_byte_count, 2048)
        Dim cert_packet As String = cert.Substring(cert_byte_count_acumulate, needed_byte_count)
        cert_byte_count -= needed_byte_count
        cert_byte_count_acumulate += needed_byte_count
        '          
        '   Enviar los bytes del certificado hasta que quede completo.
        '
        rc = Send(&H437, 0, cert_packet)
        If rc = False Then
          cert_reader.Close()
          cert_reader.Dispose()
          Send(&H439, 0)
          Return False
        End If
      End While
      cert_reader.Close()
      cert_reader.Dispose()


      '
      '   Cierre de la carga de certificados.
      '   
      rc = Send(&H438, 0)
      If rc = False Then
        Send(&H439, 0)
        Return False
      End If
      '
      '   Correcta carga de certificados.
      '
      Return True
    Catch ex As Exception
      System.Windows.Forms.MessageBox.Show(ex.Message)
      Return False
    End Try
  End Function
#End Region
#Region "Press-button: PENDRIVE SERIALIZATION"
  ''' <summary>
  ''' Reads the whole file into memory, then sends it between &amp;H930 and &amp;H932, aborting with
  ''' &amp;H933 on any failure.
  ''' </summary>
  Public Function CargarPendrivePeriodos(ByVal fullname As String) As Boolean
    Dim rc As Boolean = True
    '
    '   Lectura del archivo
    '
    Dim myFile As BinaryReader
    Dim myByte() As Byte
    Try
      Dim myStream As System.IO.FileStream = System.IO.File.Open(fullname, IO.FileMode.Open)
      myFile = New BinaryReader(myStream)
      myByte = myFile.ReadBytes(myStream.Length)
      myStream.Close()
      myStream.Dispose()
    Catch ex As Exception
      System.Windows.Forms.MessageBox.Show(ex.Message)
      Return False
    End Try
    '
    '   Iniciar carga en Serie 1
    '
    Try
      rc = Send(&H930, 0)
      If rc = False Then
        Return False
      End If
      Dim data_file As String
      Dim conta_acumulate_byte As Integer = 0
      Dim conta_acumulate_byte_limit As Integer = 0
      ' An empty file sends no &H931 and goes straight to &H932.
      While (conta_acumulate_byte < myByte.Length)
        conta_acumulate_byte_limit = conta_acumulate_byte + 2048
        data_file = ""
        '
        '   Desarmar los bytes del arvhivo para enviarlos en bloques de 2048
        '
        While (conta_acumulate_byte < conta_acumulate_byte_limit And conta_acumulate_byte < myByte.Length)
          ' Each byte becomes the five characters x'HH', so a full 2048-byte block is a
          ' 10240-character field. A byte of 10 is written as x'0A'.
          data_file = data_file & "x'" & String.Format("{0:X2}", myByte(conta_acumulate_byte)) & "'"
          conta_acumulate_byte += 1
        End While

        rc = Send(&H931, 0, data_file)

        If rc = False Then
          Send(&H933, 0)
          Return False
        End If
      End While
      rc = Send(&H932, 0)
      If rc = False Then
        Send(&H933, 0)
        Return False
      End If
      Return True
    Catch ex As Exception
      Send(&H933, 0)
      System.Windows.Forms.MessageBox.Show(ex.Message)
      Return False
    End Try

  End Function
#End Region
#Region "Press-button: GET PENDRIVE INFO"
  ''' <summary>
  ''' A value of "1" after trimming counts as set.
  ''' </summary>
  Public Function PendriveIsSet() As Boolean
    Dim state As String = ""
    Send(&H925, 0)
    state = GetExtraField(1)
    If state.Trim = "1" Then
      Return True
    End If
    Return False
  End Function
  Public Function PendriveSet(ByVal n As String) As Boolean
    Return Send(&H923, 0, n)
  End Function
  ''' <summary>
  ''' Field 1 is read only when field 3 equals 1. Any other count, a failed parse or any exception
  ''' returns -1.
  ''' </summary>
  Public Function GetLastFMMClosureZ() As Integer
    Try
      Dim s As String = ""
      AfterCommandShowInfoCallback = False
      Send(&H20B, 0)
      '
      '   Parseo de la respuesta
      '
      Dim total As Integer = 0
      s = GetIntExtraField(3)
      total = Convert.ToInt32(s.Trim)
      If total = 1 Then
        s = GetIntExtraField(1)
        Dim z As Integer = Convert.ToInt32(s.Trim)
        Return z
      End If
      Return -1
    Catch ex As Exception
    End Try
    Return -1
  End Function
  ''' <summary>
  ''' The text from GetIntExtraField is converted implicitly to Integer; an empty field throws out
  ''' of this function.
  ''' </summary>
  Public Function GetLastRAMClosureZ() As Integer
    AfterCommandShowInfoCallback = False
    Send(&H80A, 0, "83")
    Return GetIntExtraField(3)
  End Function
  ''' <summary>
  ''' Scans fields 1 to 10 and keeps the largest value, or 0 if all are 0. An empty field among them
  ''' throws FormatException out of this function.
  ''' </summary>
  Public Function GetLastEJMClosureZ() As Integer
    AfterCommandShowInfoCallback = False
    Send(&H915, 0)
    '
    '   Retorna el mayor de todos los cierres Z
    '
    Dim maxZ As Integer = 0
    Dim count As Integer
    For count = 1 To 10
      Dim newZ As Integer = 0
      '
      newZ = GetIntExtraField(count)
      If newZ > maxZ Then
        maxZ = newZ
      End If
    Next
    Return maxZ
  End Function
#End Region
#Region "Press-button: GET PRINTER INFO"
  Public Function GetIntelCut() As Boolean
    Send(&H761, 0)
    Return GetBoolExtraField(1)
  End Function
  Public Sub SetIntelCut(ByVal Active As Boolean)
    Dim v As UInt16 = 0
    SetBoolMask(v, Active, 0)
    Send(&H760, v)
  End Sub
  Public Function GetFont() As Integer
    Try
      Send(&H771, 0)
      Return GetIntExtraField(1)
    Catch
      Return -1
    End Try
  End Function
  Public Sub SetFont(ByVal FontB As Boolean)
    Dim v As UInt16 = 0
    SetBoolMask(v, FontB, 0)
    Send(&H770, v)
  End Sub
  Public Function GetDensity() As Integer
    Try
      Send(&H778, 0)
      Return GetIntExtraField(1)
    Catch
      Return 0
    End Try
  End Function
  ''' <summary>
  ''' Unlike GetBoolExtraField, this check ignores case and padding.
  ''' </summary>
  Public Function GetPaymentSummary() As Boolean
    Send(&H553, 0)
    Dim s As String = GetExtraField(1)
    If (s.ToUpper.Trim = "S") Then
      Return True
    End If
    Return False
  End Function
  ''' <summary>
  ''' The outputs are written only when the command succeeds; otherwise they keep the caller's
  ''' values.
  ''' </summary>
  Public Function GetEthernetInfo(ByRef uses_dhcp As Boolean, ByRef ip As String, ByRef mask As String, ByRef gateway As String) As Boolean
    Dim rc As Boolean = False
    rc = Send(&H5C2, 0)
    If rc Then
      uses_dhcp = False
      Dim s As String = GetExtraField(1)
      If (s.ToUpper.Trim = "S") Then
        uses_dhcp = True
      End If
      ip = GetExtraField(2)
      mask = GetExtraField(3)
      gateway = GetExtraField(4)
    End If
    Return rc
  End Function
  ''' <summary>
  ''' DHCP travels in the extension as 1 or 0, and the address fields are sent either way.
  ''' </summary>
  Public Function SetEthernetInfo(ByVal uses_dhcp As Boolean, ByVal ip As String, ByVal mask As String, ByVal gateway As String) As Boolean
    Dim rc As Boolean = False
    Dim dhcp As Integer = 0
    If uses_dhcp Then
      dhcp = 1
    End If
    rc = Send(&H5C1, dhcp, ip, mask, gateway)
    Return rc
  End Function
#End Region
#Region "Press-button: SET PRINTER PREFERENCES"
  ''' <summary>
  ''' The density is sent as decimal text.
  ''' </summary>
  Public Sub SetDensity(ByVal Density As Integer)
    Send(&H777, 0, Convert.ToString(Density))
  End Sub
  Public Sub SetPaymentSummary(ByVal enable As Boolean)
    If (enable) Then
      Send(&H552, 1)
    Else
      Send(&H552, 0)
    End If
  End Sub
  Public Sub SetStdVAT(ByVal VAT As String)
    Send(&H505, 0, VAT)
  End Sub
  ''' <summary>
  ''' Field 6 is padded to four digits, so "210" is returned as "0210".
  ''' </summary>
  Public Function GetStdVAT() As String
    '035   Data field 6  P[4] IVA Rate Ar:0 Standard IVA rate
    Send(&H507, 0)
    Return ExtendTasaIVA(GetExtraField(6))
  End Function
  ''' <summary>
  ''' Inverse of SetVATType. "I" returns the sub-type from field 5 (0..2), and N, M, E and T return
  ''' 3..6. An unknown or empty letter returns -1, and "I" with an empty field 5 throws.
  ''' </summary>
  Public Function GetVATType() As Integer
    '035   Data field 4   Pb Responsability Ar:0 Tax payer responsability
    '035   Data field 5   Sub tipo de responsable inscripto
    Send(&H507, 0)
    Dim val As String = GetExtraFieldString(4)
    Select Case val
      Case "I"
        Return Convert.ToUInt16(GetExtraFieldString(5))
      Case "N"
        Return 3 '   No Responsable
      Case "M"
        Return 4 '   Monotributista
      Case "E"
        Return 5 '   Exento
      Case "T"
        Return 6 '   Monotributista Social
    End Select
    Return -1
  End Function
  ''' <summary>
  ''' Types 0..2 send "I" with sub-type "0".."2", and types 3..6 send N, M, E and T. Ceres and Vesta
  ''' take two fields, while other versions take three more empty ones. The field count therefore
  ''' follows FiscalPrinterVersion, which ReportMachineInformation sets.
  ''' </summary>
  Public Sub SetVATType(ByVal VATType As Integer)
    '   Data field 1  Pb Responsability Ar:0 Tax payer responsability
    Dim Responsabilidad As String
    Dim SubResponsabilidad As String = ""
    Select Case VATType
      Case 0
        Responsabilidad = "I"
        SubResponsabilidad = "0"
      Case 1
        Responsabilidad = "I"
        SubResponsabilidad = "1"
      Case 2
        Responsabilidad = "I"
        SubResponsabilidad = "2"
      Case 3
        Responsabilidad = "N"
      Case 4
        Responsabilidad = "M"
      Case 5
        Responsabilidad = "E"
      Case 6
        Responsabilidad = "T"
      Case Else
        MessageToShowTitle = "Responsabilidad ante el IVA"
        MessageToShowBody = "Debe seleccionar algún tipo de Responsabilidad frente al IVA"
        CallBackDelegateEnviarComandoActualizarGUIMessageBox.Invoke()
        Return
    End Select
    Select Case FiscalPrinterVersion
      Case EnumFiscalPrinterVersion.Ceres
        Send(&H504, 0, Responsabilidad, SubResponsabilidad)
      Case EnumFiscalPrinterVersion.Vesta
        Send(&H504, 0, Responsabilidad, SubResponsabilidad)
      Case Else
        Send(&H504, 0, Responsabilidad, SubResponsabilidad, "", "", "")
    End Select
  End Sub
  ''' <summary>
  ''' Reads the answer of &amp;HA09 into the ByRef outputs. The field numbers used here and the bit
  ''' numbers used in SetTckPref are separate lists, so moving an option means changing both.
  ''' </summary>
  Public Sub GetTckPref(ByRef TotalPaidNChange As Boolean, ByRef LFatHT As Boolean, ByRef FinalCons As Boolean, ByRef CommercialAddress As Boolean, ByRef FantasyName As Boolean, ByRef IIBB As Boolean, ByRef Logo As Boolean, ByRef AutoPay As Boolean, ByRef LFatTotal As Boolean, ByRef UnitaryQty As Boolean, ByRef QR As Boolean, ByRef AutoPayDesc As String, ByRef AutoPayID As Integer)
    Dim AutoPayCode As String
    '030        0xA09            Get Ticket preferences                                 R           Flags 14
    '   Flags	     Id	Meaning
    '	              0x0000	Total amount to be paid and change
    '	              0x0001	Total paid and change
    '	              0x0000	Does not print total tax amount (Y/N) – Except Guatemala
    '	      H       0x0004	Print total tax amount (Y/N) – Except Guatemala
    '	              0x0000	No legend final consumer
    '	          D   0x0008	Legend final consumer
    '	              0x0000	No print commercial address
    '	         A    0x0010	Print commercial address
    '	              0x0000	No print fantasy name
    '	        B     0x0020	Print fantasy name
    '	              0x0000	No print id IIBB (Brutos)
    '	       C      0x0040	Print id IIBB (Brutos)
    '	              0x0000	No print logo
    '	    D         0x0080	Print logo
    '	              0x0000	    No autopay
    '	   E          0x0100	    Autopay
    '	              0x0000	    No print totals of tax base, tax, and other tributes (Y/N)
    '	 F            0x0200	    Print totals of tax base, tax, and other tributes (Y/N)
    '	              0x0000	    No print unitary quantity 
    '	G             0x0400	    Print unitary quantity 
    '	              0x0000	    Off the QR code feature at the end of the ticket
    '	H             0x0800	    On the QR code feature at the end of the ticket
    '	
    '	Data field	  Key   Type      Access	Values
    '	1	          Dtpg	logical	    R	    S – Print total paid and change
    '	2	          Dtl	logical	    R	    S – Print total tax
    '	3             Tcl	logical	    R	    S – Print legend final consumer
    '	4	          Dvd	logical	    R	    S – Print commercial address
    '	5	          Dnf	logical	    R	    S – Print fantasy name
    '	6	          Diibb	logical	R   	S – Print IIBB
    '	7	          Ml	logical	  R     	S – Print logo
    '	8	          Dauto	logical	R	    S – Print automatic payment
    '	9             Dib	logical	R   	S – Print base tax
    '	10            Dcu	logical	R	    S – Print unitary quantity
    '	11            Dcqr	logical	R	S – Print QR code
    '	12            Dap	string	R	    Quantity characters (maximum 37 characters) – Description of AutoPay
    '	13            Tap	integer	R	    Legal Tender Types
    '	
    '	+-----+------+---------+-----------------------------------+
    '	| Id  | Flag | Tender  | Meaning (ES)                      |
    '	+-----+------+---------+-----------------------------------+
    '	| 1   |  01  | 8       | Efectivo                          |
    '	+-----+------+---------+-----------------------------------+
    '	| 2   |  02  | 6       | Cuenta Corriente                  |
    '	+-----+------+---------+-----------------------------------+
    '	| 3   |  03  | 20      | Tarjeta de crédito                |
    '	+-----+------+---------+-----------------------------------+
    '	| 4   |  04  | 21      | Débito inmediato                  |
    '	+-----+------+---------+-----------------------------------+
    '	| 5   |  05  | 3       | Cheque                            |
    '	+-----+------+---------+-----------------------------------+
    '	| 6   |  06  | 7       | Depósito directo (transferencia)  |
    '	+-----+------+---------+-----------------------------------+
    '	| 7   |  07  | 9       | PagoFácil (download del EJ)       |
    '	+-----+------+---------+-----------------------------------+
    '	| 8   |  08  | 10      | RapiPago (download del EJ)        |
    '	+-----+------+---------+-----------------------------------+
    '	| 9   |  09  | 17      | Factura de Crédito                |
    '	+-----+------+---------+-----------------------------------+
    '	| 10  |  10  | 22      | Ticket                            |
    '	+-----+------+---------+-----------------------------------+
    '	| 11  |  11  | 23      | Transferencia Bancaria            |
    '	+-----+------+---------+-----------------------------------+
    '	| 12  |  12  | 24      | Transferencia no Bancaria         |
    '	+-----+------+---------+-----------------------------------+
    '	| 99  |  99  | 99      | Otros Medios de Pago              |
    '	+-----+------+---------+-----------------------------------+
    '
    Send(&HA09, 0)
    TotalPaidNChange = GetBoolExtraField(1)
    LFatHT = GetBoolExtraField(3)
    FinalCons = GetBoolExtraField(5)
    CommercialAddress = GetBoolExtraField(7)
    FantasyName = GetBoolExtraField(8)
    IIBB = GetBoolExtraField(9)
    Logo = GetBoolExtraField(11)
    AutoPay = GetBoolExtraField(12)
    LFatTotal = GetBoolExtraField(13)
    UnitaryQty = GetBoolExtraField(14)
    QR = GetBoolExtraField(17)

    AutoPayDesc = ConvertRichTextToString(GetExtraField(18))
    AutoPayCode = GetIntExtraField(19)
    ' AutoPayCode is text compared with numeric constants, which Visual Basic compares as
    ' numbers. A code not in the list leaves AutoPayID as the caller passed it.
    If (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_EFECTIVO) Then
      AutoPayID = 0
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_CUENTA_CORRIENTE) Then
      AutoPayID = 1
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_CREDITO) Then
      AutoPayID = 2
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_DEBITO) Then
      AutoPayID = 3
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_CHEQUE) Then
      AutoPayID = 4
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_DEPOSITO) Then
      AutoPayID = 5
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_ENDOSO_DE_CHEQUE) Then
      AutoPayID = 6
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_FACTURA_DE_CREDITO) Then
      AutoPayID = 7
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_PAGO_CONTRA_REEMBOLSO) Then
      AutoPayID = 8
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TICKET) Then
      AutoPayID = 9
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_BANCARIA) Then
      AutoPayID = 10
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_NO_BANCARIA) Then
      AutoPayID = 11
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_OTROS_MEDIOS) Then
      AutoPayID = 12
    Else
    End If

  End Sub
  ''' <summary>
  ''' Only sets bits and never clears them, so callers start from 0. With TargetShort 1,
  ''' SetBoolMask(v, True, 2) leaves 5.
  ''' </summary>
  Private Sub SetBoolMask(ByRef TargetShort As UInt16, ByVal SrcBool As Boolean, ByVal BitNum As Integer)
    If (SrcBool) Then
      TargetShort = CUShort((1 << BitNum) Or TargetShort)
    End If
  End Sub
  ''' <summary>
  ''' The flags travel in the extension; the AutoPay description and the payment code are the two
  ''' fields. AutoPayID 0..12 selects an AFIP payment code, and this Select must stay the inverse of
  ''' the one in GetTckPref. Any other index sends an empty code field.
  ''' </summary>
  Public Sub SetTckPref(ByVal TotalPaidNChange As Boolean, ByVal LFatHT As Boolean, ByVal FinalCons As Boolean, ByVal CommercialAddress As Boolean, ByVal FantasyName As Boolean, ByVal IIBB As Boolean, ByVal Logo As Boolean, ByVal AutoPay As Boolean, ByVal LFatTotal As Boolean, ByVal UnitaryQty As Boolean, ByVal QR As Boolean, ByVal AutoPayDesc As String, ByVal AutoPayID As Integer)
    Dim StrMask As UInt16 = 0
    Dim AutoPayCode As String

    '030        0xA08            Set Ticket preferences                                 RW          Flags 14
    '   Flags	     Id	Meaning
    '	              0x0000	Total amount to be paid and change
    '	              0x0001	Total paid and change
    '	              0x0000	Does not print total tax amount (Y/N) – Except Guatemala
    '	      H       0x0004	Print total tax amount (Y/N) – Except Guatemala
    '	              0x0000	No legend final consumer
    '	          D   0x0008	Legend final consumer
    '	              0x0000	No print commercial address
    '	         A    0x0010	Print commercial address
    '	              0x0000	No print fantasy name
    '	        B     0x0020	Print fantasy name
    '	              0x0000	No print id IIBB (Brutos)
    '	       C      0x0040	Print id IIBB (Brutos)
    '	              0x0000	No print logo
    '	    D         0x0080	Print logo
    '	              0x0000	    No autopay
    '	   E          0x0100	    Autopay
    '	              0x0000	    No print totals of tax base, tax, and other tributes (Y/N)
    '	 F            0x0200	    Print totals of tax base, tax, and other tributes (Y/N)
    '	              0x0000	    No print unitary quantity 
    '	G             0x0400	    Print unitary quantity 
    '	              0x0000	    Off the QR code feature at the end of the ticket
    '	H             0x0800	    On the QR code feature at the end of the ticket

    SetBoolMask(StrMask, TotalPaidNChange, 0)
    SetBoolMask(StrMask, LFatHT, 2)
    SetBoolMask(StrMask, FinalCons, 4)
    SetBoolMask(StrMask, CommercialAddress, 6)
    SetBoolMask(StrMask, FantasyName, 7)
    SetBoolMask(StrMask, IIBB, 8)
    SetBoolMask(StrMask, Logo, 10)
    SetBoolMask(StrMask, AutoPay, 11)
    SetBoolMask(StrMask, LFatTotal, 12)
    SetBoolMask(StrMask, UnitaryQty, 13)
    SetBoolMask(StrMask, QR, 14)
    Select Case AutoPayID
      Case 0
        ' AutoPayCode is a String, so the constant is sent as decimal text, for example "8" for
        ' AFIP_CODIGO_FORMA_DE_PAGO_EFECTIVO.
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_EFECTIVO
      Case 1
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_CUENTA_CORRIENTE
      Case 2
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_CREDITO
      Case 3
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_DEBITO
      Case 4
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_CHEQUE
      Case 5
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_DEPOSITO
      Case 6
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_ENDOSO_DE_CHEQUE
      Case 7
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_FACTURA_DE_CREDITO
      Case 8
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_PAGO_CONTRA_REEMBOLSO
      Case 9
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TICKET
      Case 10
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_BANCARIA
      Case 11
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_NO_BANCARIA
      Case 12
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_OTROS_MEDIOS
      Case Else
        AutoPayCode = ""
    End Select

    '030        0xA08            Set Ticket preferences                                 RW          Flags 14            Add Extra Fields 2
    Send(&HA08, StrMask, ConvertStringToRichText(AutoPayDesc), AutoPayCode)
  End Sub
  ''' <summary>
  ''' Same layout as SetTckPref for &amp;HB08. The two bits this document type lacks are left at 0.
  ''' </summary>
  Public Sub SetTckInvPref(ByVal TotalPaidNChange As Boolean, ByVal LFatHT As Boolean, ByVal CommercialAddress As Boolean, ByVal FantasyName As Boolean, ByVal IIBB As Boolean, ByVal Logo As Boolean, ByVal AutoPay As Boolean, ByVal LFatTotal As Boolean, ByVal QR As Boolean, ByVal AutoPayDesc As String, ByVal AutoPayID As Integer)
    '031        0xB08            Set Ticket Invoice A/ Debit Note A (Fiscal card) preferences     RW          Flags 13  Add Extra Fields 2
    Dim StrMask As UInt16 = 0
    Dim AutoPayCode As String
    '
    '   Flags	     Id	Meaning
    '	              0x0000	Total amount to be paid and change
    '	              0x0001	Total paid and change
    '	              0x0000	Does not print total tax amount (Y/N) – Except Guatemala
    '	      H       0x0004	Print total tax amount (Y/N) – Except Guatemala
    '	              0x0000	No print commercial address
    '	         A    0x0010	Print commercial address
    '	              0x0000	No print fantasy name
    '	        B     0x0020	Print fantasy name
    '	              0x0000	No print id IIBB (Brutos)
    '	       C      0x0040	Print id IIBB (Brutos)
    '	              0x0000	No print logo
    '	    D         0x0080	Print logo
    '	              0x0000	    No autopay
    '	   E          0x0100	    Autopay
    '	              0x0000	    No print totals of tax base, tax, and other tributes (Y/N)
    '	 F            0x0200	    Print totals of tax base, tax, and other tributes (Y/N)
    '	              0x0000	    Off the QR code feature at the end of the ticket
    '	H             0x0800	    On the QR code feature at the end of the ticket

    SetBoolMask(StrMask, TotalPaidNChange, 0)
    SetBoolMask(StrMask, LFatHT, 2)
    'Bit 4 no soportado en facturas A y derivados
    SetBoolMask(StrMask, CommercialAddress, 6)
    SetBoolMask(StrMask, FantasyName, 7)
    SetBoolMask(StrMask, IIBB, 8)
    SetBoolMask(StrMask, Logo, 10)
    SetBoolMask(StrMask, AutoPay, 11)
    SetBoolMask(StrMask, LFatTotal, 12)
    'Bit 13 no soportado en facturas A y derivados
    SetBoolMask(StrMask, QR, 14)
    Select Case AutoPayID
      Case 0
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_EFECTIVO
      Case 1
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_CUENTA_CORRIENTE
      Case 2
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_CREDITO
      Case 3
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_DEBITO
      Case 4
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_CHEQUE
      Case 5
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_DEPOSITO
      Case 6
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_ENDOSO_DE_CHEQUE
      Case 7
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_FACTURA_DE_CREDITO
      Case 8
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_PAGO_CONTRA_REEMBOLSO
      Case 9
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TICKET
      Case 10
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_BANCARIA
      Case 11
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_NO_BANCARIA
      Case 12
        AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_OTROS_MEDIOS
      Case Else
        AutoPayCode = ""
    End Select
    'Set Ticket Invoice A/ Debit Note A (Fiscal card) preferences	RW          Flags 13  Add Extra Fields 2
    Send(&HB08, StrMask, ConvertStringToRichText(AutoPayDesc), AutoPayCode)
  End Sub
  ''' <summary>
  ''' Same scheme as GetTckPref for &amp;HB09, without the final-consumer and unit-quantity options.
  ''' </summary>
  Public Sub GetTckInvPref(ByRef TotalPaidNChange As Boolean, ByRef LFatHT As Boolean, ByRef CommercialAddress As Boolean, ByRef FantasyName As Boolean, ByRef IIBB As Boolean, ByRef Logo As Boolean, ByRef AutoPay As Boolean, ByRef LFatTotal As Boolean, ByRef QR As Boolean, ByRef AutoPayDesc As String, ByRef AutoPayID As Integer)
    Dim AutoPayCode As String
    '031        0xB09            Get Ticket Invoice A/ Debit Note A (Fiscal card) preferences        R           Flags 13
    '   Flags	     Id	Meaning
    '	              0x0000	Total amount to be paid and change
    '	              0x0001	Total paid and change
    '	              0x0000	Does not print total tax amount (Y/N) – Except Guatemala
    '	      H       0x0004	Print total tax amount (Y/N) – Except Guatemala
    '	              0x0000	No print commercial address
    '	         A    0x0010	Print commercial address
    '	              0x0000	No print fantasy name
    '	        B     0x0020	Print fantasy name
    '	              0x0000	No print id IIBB (Brutos)
    '	       C      0x0040	Print id IIBB (Brutos)
    '	              0x0000	No print logo
    '	    D         0x0080	Print logo
    '	              0x0000	    No autopay
    '	   E          0x0100	    Autopay
    '	              0x0000	    No print totals of tax base, tax, and other tributes (Y/N)
    '	 F            0x0200	    Print totals of tax base, tax, and other tributes (Y/N)
    '	              0x0000	    Off the QR code feature at the end of the ticket
    '	H             0x0800	    On the QR code feature at the end of the ticket
    Send(&HB09, 0)
    TotalPaidNChange = GetBoolExtraField(1)
    LFatHT = GetBoolExtraField(3)
    CommercialAddress = GetBoolExtraField(7)
    FantasyName = GetBoolExtraField(8)
    IIBB = GetBoolExtraField(9)
    Logo = GetBoolExtraField(11)
    AutoPay = GetBoolExtraField(12)
    LFatTotal = GetBoolExtraField(13)
    QR = GetBoolExtraField(17)
    AutoPayDesc = ConvertRichTextToString(GetExtraField(18))
    AutoPayCode = GetIntExtraField(19)
    If (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_EFECTIVO) Then
      AutoPayID = 0
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_CUENTA_CORRIENTE) Then
      AutoPayID = 1
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_CREDITO) Then
      AutoPayID = 2
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TARJETA_DE_DEBITO) Then
      AutoPayID = 3
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_CHEQUE) Then
      AutoPayID = 4
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_DEPOSITO) Then
      AutoPayID = 5
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_ENDOSO_DE_CHEQUE) Then
      AutoPayID = 6
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_FACTURA_DE_CREDITO) Then
      AutoPayID = 7
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_PAGO_CONTRA_REEMBOLSO) Then
      AutoPayID = 8
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TICKET) Then
      AutoPayID = 9
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_BANCARIA) Then
      AutoPayID = 10
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_TRANSFERENCIA_NO_BANCARIA) Then
      AutoPayID = 11
    ElseIf (AutoPayCode = AFIP_CODIGO_FORMA_DE_PAGO_OTROS_MEDIOS) Then
      AutoPayID = 12
    Else
    End If

  End Sub
  Public Sub SetCrdNotePref(ByVal LFatHT As Boolean, ByVal CommercialAddress As Boolean, ByVal FantasyName As Boolean, ByVal IIBB As Boolean, ByVal Logo As Boolean, ByVal LFatTotal As Boolean, ByVal QR As Boolean)
    Dim StrMask As UInt16 = 0
    '032        0xD08            Set Credit Note (Fiscal card) preferences                        W           Flags 7   Add Extra Fields 0
    '   Flags	     Id	Meaning
    '	              0x0000	No print total tax amount (Y/N) – Except Guatemala
    '	      H       0x0004	Print total tax amount (Y/N) – Except Guatemala
    '	              0x0000	No print commercial address
    '	         A    0x0010	Print commercial address
    '	              0x0000	No print fantasy name
    '	        B     0x0020	Print fantasy name
    '	              0x0000	No print id IIBB (Brutos)
    '	       C      0x0040	Print id IIBB (Brutos)
    '	              0x0000	No print logo
    '	    D         0x0080	Print logo
    '	              0x0000	    No print totals of tax base, tax, and other tributes
    '	 F            0x0200	    Print totals of tax base, tax, and other tributes
    '	              0x0000	    No print QR at the end of the document.
    '	G             0x0800	    Print QR at the end of the document.
    SetBoolMask(StrMask, LFatHT, 2)
    SetBoolMask(StrMask, CommercialAddress, 6)
    SetBoolMask(StrMask, FantasyName, 7)
    SetBoolMask(StrMask, IIBB, 8)
    SetBoolMask(StrMask, Logo, 10)
    SetBoolMask(StrMask, LFatTotal, 12)
    SetBoolMask(StrMask, QR, 14)
    Send(&HD08, StrMask)
  End Sub
  Public Sub GetCrdNotePref(ByRef LFatHT As Boolean, ByRef CommercialAddress As Boolean, ByRef FantasyName As Boolean, ByRef IIBB As Boolean, ByRef Logo As Boolean, ByRef LFatTotal As Boolean, ByRef QR As Boolean)
    '033        0xD09            Get Credit Note B (Fiscal card) preferences                        R           Flags 7
    Send(&HD09, 0)
    LFatHT = GetBoolExtraField(3)
    CommercialAddress = GetBoolExtraField(7)
    FantasyName = GetBoolExtraField(8)
    IIBB = GetBoolExtraField(9)
    Logo = GetBoolExtraField(11)
    LFatTotal = GetBoolExtraField(13)
    QR = GetBoolExtraField(17)
  End Sub
  Public Sub SetDNFPref(ByVal FiscalName As Boolean, ByVal POSNum As Boolean, ByVal FantasyName As Boolean, ByVal IIBB As Boolean, ByVal StartActivity As Boolean, ByVal Logo As Boolean, ByVal CommercialAddress As Boolean, ByVal FiscalData As Boolean)
    Dim StrMask As UInt16 = 0
    '035        0xE08            Configure DNFH preferences                             RW          Flags 8
    '   Flags	Id	Meaning
    '	        0x0000 	No print the fiscal name and tax id (CUIT or other) and tax responsibility type
    '	  P	    0x0004	 Print the fiscal name and tax id (CUIT or other) and tax responsibility type
    '	      	0x0000 	No print the POS number
    '	   N	0x0008	 Print the POS number
    '	      	0x0000 	No print the fantasy name
    '	  A	    0x0080	 Print the fantasy name
    '	      	0x0000 	No print the Id IIBB
    '	  B	    0x0100	 Print the Id IIBB
    '	      	0x0000 	No print the Start Activity Date
    '	  H	    0x0200	 Print the Start Activity Date
    '	      	0x0000 	No print the logo
    '	   d	0x0400	 Print the logo
    '	      	0x0000 	No print the Address
    '	  c	    0x0800	 Print the Address
    '	      	0x0000 	No print the fiscal data
    '	   f	0x1000	 Print the fiscal data
    SetBoolMask(StrMask, FiscalName, 2)
    SetBoolMask(StrMask, POSNum, 3)
    SetBoolMask(StrMask, FantasyName, 7)
    SetBoolMask(StrMask, IIBB, 8)
    SetBoolMask(StrMask, StartActivity, 9)
    SetBoolMask(StrMask, Logo, 10)
    SetBoolMask(StrMask, CommercialAddress, 11)
    SetBoolMask(StrMask, FiscalData, 12)
    Send(&HE08, StrMask)
  End Sub
  Public Sub GetDNFPref(ByRef FiscalName As Boolean, ByRef POSNum As Boolean, ByRef FantasyName As Boolean, ByRef IIBB As Boolean, ByRef StartActivity As Boolean, ByRef Logo As Boolean, ByRef CommercialAddress As Boolean, ByRef FiscalData As Boolean)
    ' Get DNFH preferences							R	Flags	8
    Send(&HE09, 0)
    FiscalName = GetBoolExtraField(3)
    POSNum = GetBoolExtraField(4)
    FantasyName = GetBoolExtraField(8)
    IIBB = GetBoolExtraField(9)
    StartActivity = GetBoolExtraField(10)
    Logo = GetBoolExtraField(11)
    CommercialAddress = GetBoolExtraField(12)
    FiscalData = GetBoolExtraField(13)
  End Sub
  Public Sub SetDNFHPref(ByVal PayDetails As Boolean, ByVal LFatTrailers As Boolean, ByVal FantasyName As Boolean, ByVal Logo As Boolean, ByVal LFatTotal As Boolean, ByVal QR As Boolean)
    Dim StrMask As UInt16 = 0
    'Set DNFH Multicommand preferences							W	Flags	6
    '   Flags	 Id	      Meaning
    '	        0x0000	No print payment details
    '	P	    0x0001	Print payment details
    '	        0x0000	No print different legends at the end of fiscal lines
    '	      d	0x0400	Print different legends at the end of fiscal lines
    '	        0x0000	No print fantasy name
    '	   A    0x0080	Print fantasy name
    '	        0x0000	No print logo
    '	    B	0x0100	Print logo
    '	        0x0000	No print Totals of Tax Base, Taxes, Unitary Quantity and Leyendo of Final Consumer
    '	 F     	0x0200	Print Totals of Tax Base, Taxes, Unitary Quantity and Leyendo of Final Consumer
    '	        0x0000	No print QR code
    '	G      	0x0800	Print QR code
    SetBoolMask(StrMask, PayDetails, 0)
    SetBoolMask(StrMask, LFatTrailers, 2)
    SetBoolMask(StrMask, FantasyName, 7)
    SetBoolMask(StrMask, Logo, 10)
    SetBoolMask(StrMask, LFatTotal, 12)
    SetBoolMask(StrMask, QR, 14)
    Send(&H1008, StrMask)
  End Sub
  Public Sub GetDNFHPref(ByRef PayDetails As Boolean, ByRef LFatTrailers As Boolean, ByRef FantasyName As Boolean, ByRef Logo As Boolean, ByRef LFatTotal As Boolean, ByRef QR As Boolean)
    'Get DNFH Multicommand preferences							R	Flags	6
    Send(&H1009, 0)
    PayDetails = GetBoolExtraField(1)
    LFatTrailers = GetBoolExtraField(3)
    FantasyName = GetBoolExtraField(8)
    Logo = GetBoolExtraField(11)
    LFatTotal = GetBoolExtraField(13)
    QR = GetBoolExtraField(17)
  End Sub
  Public Sub SetShopLine(ByVal LineNum As UInt16, ByVal Line As String)
    '025  0x50E  Set shop lines                                           RW    Flags 1
    '     Flags Key     Type     Access Values
    '     Field 1 Lin     string   RW     Text to print
    Dim CurrentLine As String = GetShopLine(LineNum)

    If (CurrentLine = Line) Then
      Main.txtStatus.Text = "Saltear línea de establecimiento sin cambios."
      Return
    End If
    Send(&H50E, LineNum, ConvertStringToRichText(Line))
  End Sub
  Public Function GetShopLine(ByVal LineNum As UInt16) As String
    '025  0x50F  Get shop lines                                           R           Flags 1
    '     Flags Key     Type     Access Values
    '     Field 1 Lin     string   R      Text to print
    Send(&H50F, LineNum)
    Return ConvertRichTextToString(GetExtraField(1))
  End Function
#End Region

  ''' <summary>
  ''' Always eight hex digits. Codes above 65535 come from ReturnCodeDll, because ParseStatus capped
  ''' ReturnCode at 65534. A printer code of &amp;H201 shows as "00000201".
  ''' </summary>
  Private Function ReturnCodeHex() As String
    Dim sReturnCodeHex As String = ""
    If ReturnCodeDll > UInt16.MaxValue Then
      sReturnCodeHex = Hex(ReturnCodeDll).PadLeft(8, "0")
    Else
      sReturnCodeHex = Hex(ReturnCode).PadLeft(8, "0")
    End If
    Return sReturnCodeHex
  End Function

  ''' <summary>
  ''' DLL codes above 65535 are described by the DLL itself. Printer codes come from the table
  ''' below, and any code not listed reads "Error desconocido".
  ''' </summary>
  Private Function ReturnCodeString() As String
    '
    '   Conversion del codigo de retorno a string para exhibir.
    '
    Dim sReturnCode As String
    Dim strTicketAnswer As String = ""
    '
    '   Test si el error es de la DLL (Código Mayor a 65535) o es de la impresora (Código entre 0 y 65535)
    '
    If ReturnCodeDll > UInt16.MaxValue Then

      Dim retval As Integer = 0
      Dim respuesta As New System.Text.StringBuilder(MAX_DESCRIPTION)
      retval = ConsultarDescripcionDeError(ReturnCodeDll, respuesta, MAX_DESCRIPTION)
      sReturnCode = respuesta.ToString
      '
      ' Error de DLL
      '
    Else
      '
      ' Error de la PRT
      '
      Select Case ReturnCode
        '
        '   Errores generales
        '
        Case &H0
          strTicketAnswer = "Resultado exitoso"
        Case &H1
          strTicketAnswer = "Error interno"
        Case &H2
          strTicketAnswer = "Error de inicialización del equipo"
        Case &H3
          strTicketAnswer = "Error de proceso interno"
        Case &H101
          strTicketAnswer = "Comando inválido para el estado actual"
        Case &H102
          strTicketAnswer = "Comando inválido para el documento actual"
        Case &H103
          strTicketAnswer = "Comando sólo aceptado en modo técnico"
        Case &H104
          strTicketAnswer = "Comando sólo aceptado sin  Jumper de Servicio"
        Case &H105
          strTicketAnswer = "Comando sólo aceptado con Jumper de Servicio"
        Case &H106
          strTicketAnswer = "Comando sólo aceptado sin Jumper de Uso Interno"
        Case &H107
          strTicketAnswer = "Comando sólo aceptado con Jumper de Uso Interno"
        Case &H108
          strTicketAnswer = "Sub estado inválido"
        Case &H109
          strTicketAnswer = "Límite de intervenciones técnicas alcanzado"
        Case &H10C
          strTicketAnswer = "Secuencia de descarga inválida"
          '
          '   CAPA NRF
          '
        Case &H201
          strTicketAnswer = "El frame no contiene el largo mínimo aceptado"
        Case &H202
          strTicketAnswer = "Comando inválido"
        Case &H203
          strTicketAnswer = "Campos en exceso"
        Case &H204
          strTicketAnswer = "Campos en defecto"
        Case &H205
          strTicketAnswer = "Campo no opcional"
        Case &H206
          strTicketAnswer = "Campo alfanumérico inválido"
        Case &H207
          strTicketAnswer = "Campo alfabético inválido"
        Case &H208
          strTicketAnswer = "Campo numérico inválido"
        Case &H209
          strTicketAnswer = "Campo binario inválido"
        Case &H20A
          strTicketAnswer = "Campo imprimible inválido"
        Case &H20B
          strTicketAnswer = "Campo hexadecimal inválido"
        Case &H20C
          strTicketAnswer = "Campo fecha inválido"
        Case &H20D
          strTicketAnswer = "Campo hora inválido"
        Case &H20E
          strTicketAnswer = "Campo fiscal rich text inválido"
        Case &H20F
          strTicketAnswer = "Campo booleano inválido"
        Case &H210
          strTicketAnswer = "Largo del campo inválido"
        Case &H211
          strTicketAnswer = "Extensión del comando inválida"
        Case &H212
          strTicketAnswer = "Código de barra no permitido"
        Case &H213
          strTicketAnswer = "Atributos de impresión no permitidos"
        Case &H214
          strTicketAnswer = "Atributo de impresión inválido"
        Case &H215
          strTicketAnswer = "Código de barra incorrectamente definido"
        Case &H216
          strTicketAnswer = "Combinación de la palabra 'total’ no aceptada"
        Case &H219
          strTicketAnswer = "Uno de dos campos es estrictamente opcional, nunca los dos juntos."
          '
          '   Reporte de Eventos (HWI)
          '
        Case &H250
          strTicketAnswer = "Error al descargar el reporte de eventos"
        Case &H251
          strTicketAnswer = "Secuencia de descarga del reporte de eventos inválida"
        Case &H301
          strTicketAnswer = "Error de hardware"
        Case &H302
          strTicketAnswer = "Impresora fuera de línea"
        Case &H303
          strTicketAnswer = "Error de Impresión"
        Case &H304
          strTicketAnswer = "Problemas de papel, no se encuentra en condiciones para realizar la acción requerida, verificar que si hay papel en rollo , slip o validación al mismo tiempo"
        Case &H305
          strTicketAnswer = "Poco papel disponible"
        Case &H306
          strTicketAnswer = "Error en carga o expulsión de papel"
        Case &H307
          strTicketAnswer = "Característica de impresora no soportada"
        Case &H308
          strTicketAnswer = "Error de display"
        Case &H309
          strTicketAnswer = "Secuencia de scan inválida"
        Case &H30A
          strTicketAnswer = "Número de área de recorte (crop area) inválido"
        Case &H30B
          strTicketAnswer = "Scanner no preparado"
        Case &H30C
          strTicketAnswer = "Resolución de logotipo de la empresa no permitida"
        Case &H30D
          strTicketAnswer = "Imposible imprimir documento en estación térmica"
          '
          '   Datos para Fiscalizar
          '
        Case &H401
          strTicketAnswer = "Número de serie inválido"
        Case &H402
          strTicketAnswer = "Deben configurarse los datos de fiscalización"
        Case &H404
          strTicketAnswer = "Aun no se realizaron todas las descargas requeridas"
        Case &H405
          strTicketAnswer = "Las jornadas fiscales descargadas no se encuentran borradas"
          '
          '   Firma Digital
          '
        Case &H430
          strTicketAnswer = "Secuencia de solicicitud de certificado digital inválida"
        Case &H436
          strTicketAnswer = "Secuencia de carga de certificado digital inválida"
        Case &H437
          strTicketAnswer = "No se puede generar archivo CSF"
        Case &H438
          strTicketAnswer = "No se puede guardar archivo CRT"
        Case &H439
          strTicketAnswer = "Error interno en validación de certificado digital"
        Case &H440
          strTicketAnswer = "Certificado aún no vigente"
        Case &H43A
          strTicketAnswer = "Tipo de certificado digital inválido"
        Case &H43B
          strTicketAnswer = "No se puede validar el certificado digital"
        Case &H43C
          strTicketAnswer = "Certificado AFIP no encontrado"
        Case &H43D
          strTicketAnswer = "Cadena de certificados no encontrada"
        Case &H43E
          strTicketAnswer = "Certificado Digital CF aún válido"
        Case &H43F
          strTicketAnswer = "Certificado Digital CF vencido"
        Case &H441
          strTicketAnswer = "Secuencia de descarga SAF inválida"
        Case &H442
          strTicketAnswer = "Falla al crear archivo SAF"
        Case &H450
          strTicketAnswer = "Error en el XML"
        Case &H451
          strTicketAnswer = "Número de bajas fiscales no coincide"
        Case &H453
          strTicketAnswer = "Imposible descargar el archivo de solicitud de baja fiscal (SFB), ya que no existe una baja fiscal previamente"
        Case &H454
          strTicketAnswer = "Ocurrió algún error al intentar descargar el archivo de solicitud de baja fiscal (SFB)"
          '
          '   Datos para fiscalizacion
          '
        Case &H501
          strTicketAnswer = "Fecha / Hora no configurada"
        Case &H502
          strTicketAnswer = "Error en cambio de fecha"
        Case &H503
          strTicketAnswer = "Fecha fuera de rango"
        Case &H505
          strTicketAnswer = "Número de caja inválido"
        Case &H506
          strTicketAnswer = "CUIT inválido"
        Case &H507
          strTicketAnswer = "Responsabilidad frente al IVA inválida"
        Case &H508
          strTicketAnswer = "Número de línea de Encabezado/Cola inválido"
        Case &H509
          strTicketAnswer = "Demasiadas fiscalizaciones"
        Case &H50A
          strTicketAnswer = "Demasiados cambios de situación tributaria"
        Case &H50B
          strTicketAnswer = "Demasiados cambios de datos de fiscalización"
        Case &H511
          strTicketAnswer = "Claves de firma digital inválidas"
        Case &H512
          strTicketAnswer = "Claves de firma digital no configuradas"
        Case &H513
          strTicketAnswer = "Logo de usuario inválido"
        Case &H514
          strTicketAnswer = "Secuencia de definición de logos de usuario inválida"
        Case &H515
          strTicketAnswer = "Configuración de Display inválida"
        Case &H516
          strTicketAnswer = "Tipo de letra de MICR inválida"
        Case &H517
          strTicketAnswer = "Línea de dirección inválida"
        Case &H518
          strTicketAnswer = "Líneas de establecimiento no configuradas"
        Case &H519
          strTicketAnswer = "Datos fiscales no configurados"
        Case &H520
          strTicketAnswer = "Situación tributaria no configurada"
        Case &H521
          strTicketAnswer = "Tasa de IVA estándar no configurada"
        Case &H522
          strTicketAnswer = "Límite de tique-factura no configurado"
        Case &H523
          strTicketAnswer = "Time out durante la generación de claves"
        Case &H524
          strTicketAnswer = "Monto máximo de tique-factura no permitido"
        Case &H525
          strTicketAnswer = "Largo del logotipo de la empresa no permitido"
        Case &H526
          strTicketAnswer = "Posición del logotipo de la empresa inválido"
        Case &H527
          strTicketAnswer = "El tamaño del logotipo de la empresa excede el máximo"
        Case &H528
          strTicketAnswer = "Código de provincia invalido"
        Case &H529
          strTicketAnswer = "Código postal invalido"
        Case &H53F
          strTicketAnswer = "Claves de firma digital vencida"
        Case &H550
          strTicketAnswer = "Identificador tributario ya estaba configurado"
        Case &H555
          strTicketAnswer = "Cambio de horario de verano no permitido"
        Case &H556
          strTicketAnswer = "Formato o rango, de la línea de inicio de actividades, inválido"
          '
          '   Memoria fiscal
          '
        Case &H601
          strTicketAnswer = "Memoria de Transacciones llena"
        Case &H604
          strTicketAnswer = "Rango de auditoría solicitado sin datos"
          '
          '   Jornada fiscal
          '
        Case &H801
          strTicketAnswer = "Requiere período de actividades iniciado"
        Case &H802
          strTicketAnswer = "Requiere un Cierre Z"
        Case &H803
          strTicketAnswer = "Memoria fiscal llena"
        Case &H804
          strTicketAnswer = "Requiere jornada fiscal abierta"
        Case &H807
          strTicketAnswer = "Periodo auditado sin datos"
        Case &H808
          strTicketAnswer = "Rango auditado inválido"
        Case &H809
          strTicketAnswer = "Restan datos por auditar/descargar"
        Case &H80A
          strTicketAnswer = "No hay más datos a descargar"
        Case &H80B
          strTicketAnswer = "No es posible abrir la jornada fiscal"
        Case &H80C
          strTicketAnswer = "No es posible cerrar la jornada fiscal"
        Case &H810
          strTicketAnswer = "Tipo de documento solicitado inválido"
        Case &H811
          strTicketAnswer = "Número de documento solicitado inválido"
        Case &H812
          strTicketAnswer = "Documento solicitado no existente"
        Case &H813
          strTicketAnswer = "La copia del documento solicitado fue borrada"
        Case &H814
          strTicketAnswer = "Tipo de documento no soportado"
        Case &H815
          strTicketAnswer = "Registrado para emitir documentos ‘normales’"
        Case &H816
          strTicketAnswer = "Registrado para emitir documentos ‘M’"
        Case &H817
          strTicketAnswer = "Falta descargar jornadas previas"
        Case &H818
          strTicketAnswer = "Sólo se puede imprimir el cambio una única vez dentro de la jornada"
        Case &H819
          strTicketAnswer = "Requiere que se encuentre establecida la línea de inicio de actividades"
          '
          '   Numeros (de datos a imprimir, de tasas, descuentos, pagos, etc.)
          '
        Case &H901
          strTicketAnswer = "Overflow"
        Case &H902
          strTicketAnswer = "Underflow"
        Case &H903
          strTicketAnswer = "Demasiados ítems involucrados en la transacción"
        Case &H904
          strTicketAnswer = "Demasiadas tasas de impuesto utilizadas"
        Case &H905
          strTicketAnswer = "Demasiados descuentos/ajustes sobre subtotal involucradas en la transacción"
        Case &H906
          strTicketAnswer = "Demasiados pagos involucrados en la transacción"
        Case &H907
          strTicketAnswer = "Item no encontrado"
        Case &H908
          strTicketAnswer = "Pago no encontrado"
        Case &H909
          strTicketAnswer = "El total debe ser mayor a cero"
        Case &H90A
          strTicketAnswer = "Se permite sólo un tipo de impuestos internos"
        Case &H90B
          strTicketAnswer = "Impuesto interno no aceptado"
        Case &H90F
          strTicketAnswer = "Tasa de IVA no encontrada"
        Case &H910
          strTicketAnswer = "Tasa de IVA inválida"
        Case &H91E
          strTicketAnswer = "Período descargado demasiado grande"
          '
          '   Documentos
          '
        Case &HA01
          strTicketAnswer = "No permitido luego de descuentos/ajustes sobre el subtotal"
        Case &HA02
          strTicketAnswer = "No permitido luego de iniciar la fase de pago"
        Case &HA03
          strTicketAnswer = "Tipo de ítem inválido"
        Case &HA04
          strTicketAnswer = "Línea de descripción en blanco"
        Case &HA05
          strTicketAnswer = "Cantidad resultante menor que cero"
        Case &HA06
          strTicketAnswer = "Cantidad resultante mayor a lo permitido"
        Case &HA07
          strTicketAnswer = "Precio total del ítem mayor al permitido"
        Case &HA0A
          strTicketAnswer = "Fase de pago finalizada"
        Case &HA0B
          strTicketAnswer = "Monto de pago no permitido"
        Case &HA0C
          strTicketAnswer = "Monto de descuento/ajuste no permitido"
        Case &HA0F
          strTicketAnswer = "No permitido antes de un ítem"
        Case &HA10
          strTicketAnswer = "Demasiadas descripciones extras"
        Case &HA31
          strTicketAnswer = "Código de tipo de pago inválido"
        Case &HA32
          strTicketAnswer = "Imposible aplicar el descuento/ajuste particular. No se encontró un ítem que corresponda a la misma tasa de IVA y código de condición frente al IVA"
        Case &HA33
          strTicketAnswer = "Operación no permitida luego de Otros tributos"
        Case &HA34
          strTicketAnswer = "Otros tributos del tipo percepciones no soportado en Tique y Tiquet Nota de Crédito"
        Case &HB01
          strTicketAnswer = "Tipo de documento del comprador inválido"
        Case &HB02
          strTicketAnswer = "Máximo valor aceptado fue superado"
        Case &HB03
          strTicketAnswer = "CUIT/CUIL inválido"
        Case &HB04
          strTicketAnswer = "Tipo de otros tributo inválido"
        Case &HB05
          strTicketAnswer = "Exceso en la cantidad de líneas de separación de la firma"
        Case &HB06
          strTicketAnswer = "Monto cero de de otros tributo no permitido"
        Case &HB07
          strTicketAnswer = "Demasiados Otros Tributos involucradas en la transacción"
        Case &HB08
          strTicketAnswer = "Otros tributo no encontrada"
        Case &HB09
          strTicketAnswer = "Operación no permitida luego de Otros Tributos"
        Case &HB0A
          strTicketAnswer = "Exceso de operaciones dentro del documento con triplicado"
        Case &HB0B
          strTicketAnswer = "Tique factura del turista solo es aceptado en tique-factura B"
        Case &HB0C
          strTicketAnswer = "Datos del turista inválidos"
        Case &HB0D
          strTicketAnswer = "Número de documento inválido"
        Case &HB0E
          strTicketAnswer = "Documento no soportado por el mecanismo de impresión"
        Case &HB11
          strTicketAnswer = "Tipo de documento asociado inválido"
        Case &HB12
          strTicketAnswer = "Punto de venta de documento asociado inválido"
        Case &HB13
          strTicketAnswer = "Número de documento asociado inválido"
        Case &HB14
          strTicketAnswer = "Otros tributos no soportado en Donaciones y Remito X/R"
        Case &HB15
          strTicketAnswer = "Número (#) de otros tributos con valor cero no permitido"
        Case &HB16
          strTicketAnswer = "Número (#) de otros tributos inválido"
        Case &HB17
          strTicketAnswer = "No existen otros tributos"
        Case &HB18
          strTicketAnswer = "Número de CUIT inválido para transportista, al emitir Remito X/R"
        Case &HB19
          strTicketAnswer = "Tipo de documento del tercero inválido"
        Case &HB1A
          strTicketAnswer = "CUIT/CUIL del tercero inválido"
        Case &HB1B
          strTicketAnswer = "Tipo de documento del beneficiario/chofer inválido"
        Case &HB1C
          strTicketAnswer = "CUIT/CUIL del beneficiario/chofer inválido"
        Case &HB1D
          strTicketAnswer = "Responsabilidad frente al IVA del tercero inválida"
          '
          '   Barcodes
          '
        Case &HE02
          strTicketAnswer = "Exceso de código de barras dentro del documento"
          '
          '   DNFH
          '
        Case &H1002
          strTicketAnswer = "Falla en las condiciones del sector de DNFH Multicomando"
        Case &H1003
          strTicketAnswer = "Error interno al sumar monto de importe en un DNFH"
        Case &H1004
          strTicketAnswer = "Pagos no soportado en DNFH Presupuesto X"
        Case &H1005
          strTicketAnswer = "Tipo de item no soportado en DNFH Remito R/X, Recibo X o Donaciones "
        Case &H1006
          strTicketAnswer = "Descuento/Ajuste no permitido en DNFH Remito R/X, Recibo X o Donaciones"
        Case &H1007
          strTicketAnswer = "Solamente se soporta un único ítem en DNFH Recibo"
        Case &H1008
          strTicketAnswer = "La cantidad del item debe ser uno"
        Case &H1014
          strTicketAnswer = "Otros tributos no soportado en Donaciones y Remito X/R"
          '
          '   Unidades de medida, condicion frente al IVA y otros tributos
          '
        Case &H2005
          strTicketAnswer = "Código de unidad de medida reservado"
        Case &H2006
          strTicketAnswer = "Código de condición frente al IVA inválido"
        Case &H2007
          strTicketAnswer = "Sólo se permite una Condición frente al IVA del tipo Gravado (observar que la tasa de IVA es distinto de Cero)"
        Case &H2008
          strTicketAnswer = "Código de otros tributos inválido"
        Case &H2009
          strTicketAnswer = "Código de otros tributos no permitido"
          '
          '   Ethernet
          '
        Case &H7001
          strTicketAnswer = "Cable de red desconectado"
        Case &H7002
          strTicketAnswer = "Dirección IP inválida"
        Case &H7003
          strTicketAnswer = "Mascara de red inválida"
        Case &H7004
          strTicketAnswer = "Dirección de puerta de enlace predeterminada inválida"
        Case &H7005
          strTicketAnswer = "Error en DHCP"
        Case &H7006
          strTicketAnswer = "Error al aplicar la configuración"
        Case &HFFFE
          strTicketAnswer = "Error capturado por la DLL"
        Case &HFFFF
          strTicketAnswer = "Error desconocido"
        Case Else
          strTicketAnswer = "Error desconocido"
      End Select
      sReturnCode = strTicketAnswer

    End If
    Return sReturnCode
  End Function

  Public Function GetMessageToShowBody() As String
    Return MessageToShowBody
  End Function

  Public Function GetMessageToShowTitle() As String
    Return MessageToShowTitle
  End Function

  Public Function GetEnviarComandoMsg() As String
    Return EnviarComandoMsg
  End Function

  Public Function GetEnviarComandoMsgSuccess() As Boolean
    Return EnviarComandoMsgSuccess
  End Function

  Public Sub SetEnviarComandoMsg(ByVal value As String)
    EnviarComandoMsg = value
  End Sub

  Public Sub SetEnviarComandoMsgSuccess(ByVal value As Boolean)
    EnviarComandoMsgSuccess = value
  End Sub
#Region "Press-button: LOGO LOAD"
  Public Sub LogoLoad(ByVal nombre_archivo As String)
    Dim started As Boolean = False
    started = DLLGuiStart("CargarLogo()")
    If started = False Then
      Exit Sub
    End If
    '
    Try
      EnviarComandoThreadisRunning = True
      EnviarComandoThread = New System.Threading.Thread(AddressOf CargarLogoUsuarioThreadSegundoPlano)
      EnviarComandoThread.IsBackground = True
      ' The file name reaches the worker as the thread start argument.
      EnviarComandoThread.Start(nombre_archivo)
    Catch
      DLLGuiError()
    End Try
    DLLGuiEnd()
  End Sub
  Private Sub CargarLogoUsuarioThreadSegundoPlano(ByVal nombre_archivo As String)
    'EXPORTA DLL
    'extern "C" INTERFACE_API int CargarLogo(const char* path);
    Try
      Dim dll_error As Integer = 0
      dll_error = CargarLogo(nombre_archivo)
      DLLGuiUpdate(dll_error)
    Catch ex As Exception
      DLLGuiError()
    End Try
  End Sub
#End Region
#Region "Press-button: LOGO DELETE"
  Public Sub LogoDelete()
    Dim started As Boolean = False
    started = DLLGuiStart("EliminarLogo()")
    If started = False Then
      Exit Sub
    End If
    '
    EnviarComandoThread = New System.Threading.Thread(AddressOf EliminarLogoUsuarioThreadSegundoPlano)
    EnviarComandoThread.IsBackground = True
    EnviarComandoThread.Start()
    DLLGuiEnd()
  End Sub
  Private Sub EliminarLogoUsuarioThreadSegundoPlano()
    'EXPORTA DLL
    'extern "C" INTERFACE_API int EliminarLogo();
    Dim dll_error As Integer = 0
    dll_error = EliminarLogo()
    DLLGuiUpdate(dll_error)
  End Sub
#End Region
#Region "Press-button: SERIALIZE AND DOWNLOAD BY PENDRIVE"
  Public Sub DescargarPendrive(ByVal by_Z As Boolean, ByVal inicial As Integer, ByVal final As Integer)
    If by_Z = True Then
      Send(&H942, 1, inicial.ToString.Trim, final.ToString.Trim)
    Else
      Send(&H941, 1, inicial.ToString.Trim, final.ToString.Trim)
    End If
  End Sub
#End Region
#Region "Press-button: DOWNLOAD BY WEBSERVICE"
  ''' <summary>
  ''' The worker takes no arguments, so the range and path are handed over in module fields, which
  ''' the next call overwrites.
  ''' </summary>
  Public Sub Descargar(ByVal inicial As Integer, ByVal final As Integer, ByVal ruta As String)
    Dim started As Boolean = False
    started = DLLGuiStart("Descargar()")
    If started = False Then
      Exit Sub
    End If
    '
    '
    DescargarInicial = inicial
    DescargarFinal = final
    DescargarRuta = ruta
    Try
      EnviarComandoThreadisRunning = True
      EnviarComandoThread = New System.Threading.Thread(AddressOf DescargarThreadSegundoPlano)
      EnviarComandoThread.IsBackground = True
      EnviarComandoThread.Start()
    Catch
      DLLGuiError()
    End Try
    DLLGuiEnd()
  End Sub
  Private Sub DescargarThreadSegundoPlano()
    'EXPORTA DLL
    'extern "C" INTERFACE_API int Descargar(const char* desde, const char* hasta, const char* path)
    Try
      Dim dll_error As Integer = 0
      Dim inicial As String = DescargarInicial.ToString.Trim
      Dim final As String = DescargarFinal.ToString.Trim
      dll_error = Descargar(inicial, final, DescargarRuta)
      DLLGuiUpdate(dll_error)
    Catch ex As Exception
      DLLGuiError()
    End Try
  End Sub
#End Region
#Region "Press-button: DOWNLOAD FIRST PENDING"
  Public Sub DescargarElPrimerPeriodoPendiente(ByVal ruta As String)
    Dim started As Boolean = False
    started = DLLGuiStart("DescargarPeriodoPendiente()")
    If started = False Then
      Exit Sub
    End If
    DescargarRuta = ruta
    Try
      EnviarComandoThreadisRunning = True
      EnviarComandoThread = New System.Threading.Thread(AddressOf DescargarElPrimerPeriodoPendienteThreadSegundoPlano)
      EnviarComandoThread.IsBackground = True
      EnviarComandoThread.Start()
    Catch ex As Exception
      DLLGuiError()
    End Try
    DLLGuiEnd()
  End Sub
  Private Sub DescargarElPrimerPeriodoPendienteThreadSegundoPlano()
    'EXPORTA DLL
    'extern "C" INTERFACE_API int DescargarPeriodoPendiente(const char* path)
    Dim dll_error As Integer = 0
    Try
      dll_error = DescargarPeriodoPendiente(DescargarRuta)
      DLLGuiUpdate(dll_error)
    Catch ex As Exception
      DLLGuiError()
    End Try

  End Sub
#End Region
#Region "Press-button: CHECK THE FIRST PENDING DOWNLOAD"
  Public Function ConsultarFechaDeLaPrimerJornadaPendiente() As String
    'EXPORTA DLL
    'INTERFACE_API int ConsultarFechaPrimerJornadaPendiente(char* respuesta_fecha_pendiente, int respuesta_fecha_pendiente_largo_maximo);
    Dim started As Boolean = False
    started = DLLGuiStart("ConsultarFechaPrimerJornadaPendiente()")
    If started = False Then
      Return ""
    End If
    '
    DescargaRespuestaFechaPrimerJornadaPendiente = ""
    ' The answer field was cleared just above, so a failed call returns "" rather than the
    ' previous date.
    Try
      EnviarComandoThreadisRunning = True
      EnviarComandoThread = New System.Threading.Thread(AddressOf ConsultarFechaDeLaPrimerJornadaPendienteThreadSegundoPlano)
      EnviarComandoThread.IsBackground = True
      EnviarComandoThread.Start()
    Catch
      DLLGuiError()
    End Try
    DLLGuiEnd()
    ' Read after DLLGuiEnd, when the worker has stored the answer and cleared the flag.
    Return DescargaRespuestaFechaPrimerJornadaPendiente
  End Function
  Private Sub ConsultarFechaDeLaPrimerJornadaPendienteThreadSegundoPlano()
    'EXPORTA DLL
    'INTERFACE_API int ConsultarFechaPrimerJornadaPendiente(char* respuesta_fecha_pendiente, int respuesta_fecha_pendiente_largo_maximo);
    Try
      Dim dll_error As Integer = 0
      Dim respuesta_fecha_pendiente As New System.Text.StringBuilder(MAX_DESCRIPTION)
      respuesta_fecha_pendiente.Clear()
      dll_error = ConsultarFechaPrimerJornadaPendiente(respuesta_fecha_pendiente, MAX_DESCRIPTION)
      ' Assigned before DLLGuiUpdate, which clears the flag that releases the caller.
      DescargaRespuestaFechaPrimerJornadaPendiente = respuesta_fecha_pendiente.ToString
      DLLGuiUpdate(dll_error)
    Catch
      DLLGuiError()
    End Try
  End Sub
#End Region
#Region "Press-button: DOWNLOAD CONFIRMATION FINISH"
  Public Sub ConfirmarDescargaHechaHasta(ByVal hasta As String)
    'EXPORTA DLL
    'extern "C" INTERFACE_API int ConfirmarDescarga(const char* hasta)
    Dim started As Boolean = False
    started = DLLGuiStart("ConfimarDescarga()")
    If started = False Then
      Exit Sub
    End If
    '
    DescargaConfirmarHasta = hasta
    Try
      EnviarComandoThreadisRunning = True
      EnviarComandoThread = New System.Threading.Thread(AddressOf ConfirmarDescargaHechaHastaThreadSegundoPlano)
      EnviarComandoThread.IsBackground = True
      EnviarComandoThread.Start()
    Catch
      DLLGuiError()
    End Try
    DLLGuiEnd()
  End Sub
  Private Sub ConfirmarDescargaHechaHastaThreadSegundoPlano()
    'EXPORTA DLL
    'extern "C" INTERFACE_API int ConfirmarDescarga(const char* hasta)
    Try
      Dim dll_error As Integer = 0
      dll_error = ConfimarDescarga(DescargaConfirmarHasta)
      DLLGuiUpdate(dll_error)
    Catch
      DLLGuiError()
    End Try
  End Sub
#End Region
#Region "Press-button: DOWNLOAD CONFIRMATION RANGE"
  ''' <summary>
  ''' Runs on the calling thread without the DLLGui helpers. Only the first 6 characters of the date
  ''' and the first 4 of the Z number are kept. A shorter answer makes Substring throw, and the
  ''' function returns False.
  ''' </summary>
  Public Function ConsultarRangoDescargasSinConfirmar(ByRef hasta_fecha As String, ByRef hasta_z As String) As Boolean
    'EXPORTA DLL
    'extern "C" INTERFACE_API int ConsultarDescargasSinConfirmar(char *respuesta_hasta_fecha, int respuesta_hasta_fecha_largo_maximo, char *respuesta_hasta_z, int respuesta_hasta_z_largo_maximo)
    Dim dll_error As Integer = 0
    Dim respuesta_hasta_fecha As New System.Text.StringBuilder(MAX_DESCRIPTION)
    respuesta_hasta_fecha.Clear()
    Dim respuesta_hasta_z As New System.Text.StringBuilder(MAX_DESCRIPTION)
    respuesta_hasta_z.Clear()
    dll_error = ConsultarDescargasSinConfirmar(respuesta_hasta_fecha, MAX_DESCRIPTION, respuesta_hasta_z, MAX_DESCRIPTION)
    If (dll_error <> 0) Then
      Return False
    End If
    Try
      hasta_fecha = respuesta_hasta_fecha.ToString.Substring(0, 6)
      hasta_z = respuesta_hasta_z.ToString.Substring(0, 4)
    Catch ex As Exception
      Return False
    End Try

    Return True
  End Function
#End Region
#Region "Press-button: QUERY MEMORIES INFO"
  ''' <summary>
  ''' Returns True once &amp;H915 succeeds. A failed &amp;H20A only leaves the three size strings
  ''' empty.
  ''' </summary>
  Public Function ConsultarInfoMemTransacciones(ByRef DescargaInfoMemTransaciones_Znum As List(Of String),
                                                ByRef DescargaInfoMemTransaciones_Zdate As List(Of String),
                                                ByRef EJM_size As String,
                                                ByRef EJM_available As String,
                                                ByRef EJM_inodex_free As String) As Boolean
    Dim rc As Boolean = True
    Dim lp As Double = 0

    DescargaInfoMemTransaciones_Znum = New List(Of String)
    DescargaInfoMemTransaciones_Zdate = New List(Of String)
    EJM_size = ""
    EJM_available = ""
    EJM_inodex_free = ""
    '
    '   NUMERO DE CIERRES Z
    '
    rc = Send(&H915, 0)
    If rc = False Then
      Return False
    End If
    Dim i As Integer
    For i = 1 To 10
      DescargaInfoMemTransaciones_Znum.Add(GetExtraField(i))
    Next
    '
    '   FECHA DE CIERRES Z
    '
    Try
      For i = 11 To 20
        DescargaInfoMemTransaciones_Zdate.Add(GetExtraField(i))
      Next
    Catch

    End Try
    '
    '   ESPACIO LIBRE
    '
    rc = Send(&H20A, 0)
    If rc Then
      Try
        lp = Convert.ToDouble(GetExtraField(9))
        ' The value is divided by 1024 twice and labelled GB, so 2097152 shows as "2.000 GB".
        ' "#.000" prints no leading zero below 1, so 0.5 shows as ".500". Both the parse and the
        ' format use the current culture's decimal separator.
        lp = lp / 1024 / 1024
        EJM_size = lp.ToString("#.000").Trim + " GB"
      Catch
      End Try
      Try
        lp = Convert.ToDouble(GetExtraField(14))
        lp = lp / 1024 / 1024
        EJM_available = lp.ToString("#.000").Trim + " GB"
      Catch
      End Try
      Try
        EJM_inodex_free = GetExtraField(15).Trim
      Catch
      End Try
    End If
    '
    '   RETORNA 
    '
    Return True


  End Function
#End Region
#Region "GUI Helpers"
  ''' <summary>
  ''' Shared prologue of the commands that call a DLL function directly. It checks the link the same
  ''' way Send does, shows the label, clears ReturnCode and ReturnCodeDll, and sets
  ''' EnviarComandoThreadisRunning. It returns False when the DLL is missing or the link cannot be
  ''' opened. Callers then exit without starting a worker or calling DLLGuiEnd.
  ''' </summary>
  Private Function DLLGuiStart(ByVal nombre_de_comando As String) As Boolean
    Dim r As Integer
    Dim estado_local As Integer
    '
    '   Todo lo que sigue son efectos secundarios porque la funcion no hace nada. 
    '   La rutina fuerza el estado online de la libreria
    '
    Try
      r = ConsultarEstado(ESTADO_CONEXION, estado_local)
    Catch ex As Exception

      If ex.GetType().FullName = "System.DllNotFoundException" Then
        MessageDLLNotFound()
      End If
      Return False
    End Try
    '
    '   Desconectado desde el inicio
    '
    If r <> 0 Then
      If Open() = False Then
        ParseStatus(r)
        EnviarComandoMsgSuccess = False
        EnviarComandoMsg = "Error al intentar abrir el puerto"
        CallBackDelegateEnviarComandoActualizarGUIEnd.Invoke()
        Return False
      End If
    Else
      Select Case estado_local
        Case 0
          '
          '   Conectar si no estamos ya conectados
          '
          If Open() = False Then
            Return False
          End If
        Case 1
          'Puerto ocupado por otro proceso.
        Case 2
          'Nunca debería reportar.
      End Select
    End If
    '
    '   Inicializaciones comunes a los metodos directos y a los que usan llamada a EnviarComando a traves de la DLL
    '
    LastCommandDLL = nombre_de_comando
    ' The flag is set True below, before the caller creates the worker. DLLGuiEnd therefore waits
    ' even if the worker has not started yet.
    EnviarComandoMsg = "Enviando comando DLL: " & LastCommandDLL
    CallBackDelegateEnviarComandoActualizarGUIStart.Invoke()
    '
    '
    EnviarComandoThreadisRunning = True
    EnviarComandoMsgSuccess = False
    ReturnCode = ERROR_NINGUNO
    ReturnCodeDll = ERROR_NINGUNO
    '
    Return True

  End Function
  ''' <summary>
  ''' Pumps messages until a worker calls DLLGuiUpdate or DLLGuiError, which clear
  ''' EnviarComandoThreadisRunning. Every worker path must reach one of the two, or this loop does
  ''' not end.
  ''' </summary>
  Private Sub DLLGuiEnd()
    '
    '   Requerido para los NO-métodos-directos
    '
    Try
      While (EnviarComandoThreadisRunning = True)
        Windows.Forms.Application.DoEvents()
      End While
    Catch ex As Exception
    End Try

    Try
      CallBackDelegateEnviarComandoActualizarGUIEnd.Invoke()
    Catch ex As Exception
    End Try

    Try
      System.Threading.Thread.Sleep(0)
    Catch ex As Exception
    End Try
    Try
      EnviarComandoThread.Abort()
    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' A nonzero dll_error is stored through ParseStatus and shown with the DLL's own description.
  ''' Zero means the DLL call worked, and the printer's return code then decides success. The flag
  ''' is cleared last in each branch, so the waiting thread sees the final message.
  ''' </summary>
  Private Sub DLLGuiUpdate(ByVal dll_error As Integer)
    '
    '   Parseo del retorno de la DLL y reporte de los mensajes (Fin del proceso de los NO-métodos-directos)
    '
    Dim dll_ret As Integer = 0
    Dim strTicketAnswer As New System.Text.StringBuilder(MAX_DESCRIPTION)

    dll_ret = ConsultarDescripcionDeError(dll_error, strTicketAnswer, MAX_DESCRIPTION)
    '
    '   Mensaje en el panel de Status
    '
    If dll_error <> 0 Then
      ParseStatus(dll_error)
      EnviarComandoMsg = "Código de retorno: " & Hex(dll_error).PadLeft(8, "0") & " - " & strTicketAnswer.ToString & " - " & "Comando DLL: " & LastCommandDLL
      EnviarComandoThreadisRunning = False
    Else
      ParseStatus(0)
      If ReturnCode <> 0 Then
        EnviarComandoMsg = "Código de retorno: " & ReturnCodeHex() & " - " & ReturnCodeString() & " - " & "Comando DLL: " & LastCommandDLL

        EnviarComandoThreadisRunning = False
      Else
        EnviarComandoMsg = "Comando exitoso: " & LastCommandDLL
        EnviarComandoMsgSuccess = True

        EnviarComandoThreadisRunning = False

      End If
    End If
  End Sub
  ''' <summary>
  ''' Called from Catch blocks; clears the flag so that DLLGuiEnd can return.
  ''' </summary>
  Private Sub DLLGuiError()
    Try
      System.Threading.Thread.Sleep(0)
    Catch ex As Exception
    End Try

    Try
      EnviarComandoThread.Abort()
    Catch ex As Exception
    End Try
    EnviarComandoMsg = "Error crítico. - Comando DLL: " & LastCommandDLL
    EnviarComandoThreadisRunning = False
  End Sub
#End Region
#Region "Press-button: LINE FEED"
  Public Sub LineFeed(ByVal cantidad_de_lineas As Integer)
    '029         0x701  Line Feed                                                      W           Flags 1
    '   Flags     Id  Meaning
    '		      0x0000 Line feed based on 1 byte (1 to 255)
    '   Field 1	Int8	W	Empty char count to print
    Dim started As Boolean = False
    Try
      ' The label repeats the command text built in LineFeedThreadSegundoPlano; 3 lines go as
      ' "0701|0000|3".
      started = DLLGuiStart("EnviarComando(0701|0000|" & cantidad_de_lineas.ToString.Trim & ")")
      '
      If started = False Then
        Exit Sub
      End If
      '
      EnviarComandoThread = New System.Threading.Thread(AddressOf LineFeedThreadSegundoPlano)
      EnviarComandoThread.IsBackground = True
      EnviarComandoThread.Start(cantidad_de_lineas)
    Catch
      DLLGuiError()
    End Try
    DLLGuiEnd()
  End Sub
  Private Sub LineFeedThreadSegundoPlano(ByVal cantidad_de_lineas As String)
    Try
      Dim dll_error As Integer
      Dim dll_comando As String = ""

      dll_comando = "0701|0000|" & cantidad_de_lineas.ToString.Trim
      dll_error = EnviarComando(dll_comando)

      DLLGuiUpdate(dll_error)
    Catch
      DLLGuiError()
    End Try
  End Sub
#End Region
#Region "Press-button: CUT PAPER"
  Public Sub CutPaper()
    '031        0x702            Cut Paper                                             W           Flags 1
    '   Flags	 Id	    Meaning
    '	0x0000	'F' mode, i.e., total cut
    '	0x0001	'P' mode, i.e., single hand cut
    Dim started As Boolean = False
    started = DLLGuiStart("EnviarComando(0702|0000)")
    '
    If started = False Then
      Exit Sub
    End If
    EnviarComandoThread = New System.Threading.Thread(AddressOf CutPaperThreadSegundoPlano)
    EnviarComandoThread.IsBackground = True
    EnviarComandoThread.Start()
    DLLGuiEnd()
  End Sub
  Private Sub CutPaperThreadSegundoPlano()
    Dim dll_error As Integer
    Dim dll_comando As String = ""

    dll_comando = "0702|0000"
    dll_error = EnviarComando(dll_comando)
    DLLGuiUpdate(dll_error)
  End Sub
#End Region
#Region "Press-button: CASH DRAWER OPEN"
  Public Sub OpenCashDrawer(ByVal extension As Integer)
    '033        0x707            Kick Out                                              W           Flags 1
    '   Flags	     Id	    Meaning
    '	0x0000	Kick out to valid drawer
    '	0x0000	Kick out to first drawer
    Dim started As Boolean = False
    ' The label here and the command built in the worker both format extension as four hex digits;
    ' extension 1 gives "0707|0001".
    started = DLLGuiStart("EnviarComando(0707|" & String.Format("{0:X4}", extension) & ")")
    '
    If started = False Then
      Exit Sub
    End If
    Try
      EnviarComandoThread = New System.Threading.Thread(AddressOf OpenCashDrawerThreadSegundoPlano)
      EnviarComandoThread.IsBackground = True
      EnviarComandoThread.Start(extension)
    Catch
      DLLGuiError()
    End Try
    DLLGuiEnd()
  End Sub
  Private Sub OpenCashDrawerThreadSegundoPlano(ByVal extension As Integer)
    Try
      Dim dll_error As Integer
      Dim dll_comando As String = ""

      dll_comando = "0707|" & String.Format("{0:X4}", extension)
      dll_error = EnviarComando(dll_comando)

      DLLGuiUpdate(dll_error)
    Catch
      DLLGuiError()
    End Try
  End Sub
#End Region
  ''' <summary>
  ''' Extension 1 reprints and 0 only queries. The document is then read in &amp;H8F4 blocks while
  ''' field 2 is "S" and closed with &amp;H8F5. A failure while reading sends &amp;H8F6 and returns
  ''' "".
  ''' </summary>
  Public Function Reprint(ByVal reimprimir As Boolean, ByVal tipo_documento As Integer, ByVal numero_documento As Integer) As String
    Dim rc As Boolean = True
    Dim lastpacket As Boolean = True

    Dim reimprimir_integer As Integer = 0
    Dim actual As String = ""
    '   Reimprimir un determinado documento fiscal o no fiscal
    '   Flags	Id	Meaning
    '	0x0000	Sólo consulta
    '	0x0001	Reimprimir
    If reimprimir Then
      reimprimir_integer = 1
    End If
    rc = Send(&H8F0, reimprimir_integer, tipo_documento, numero_documento)
    If rc = False Then
      Return ""
    End If
    '
    ' Lectura de los bloques de datos
    '
    While (lastpacket = True) And (rc = True)

      If rc Then rc = Send(&H8F4, 0)
      actual = actual + GetExtraField(1)
      lastpacket = GetBoolExtraField(2)

    End While

    '   Extra field #	Key	Type	Values
    '	1	data		Bloque de datos
    '	2	logical	Restan datos por enviar (S/N)
    '   
    If rc Then
      rc = Send(&H8F5, 0)
    Else
      Send(&H8F6, 0)
      Return ""
    End If
    Return actual
  End Function

#Region "GET CERTIFICATE BY TYPE"
  Public Function CertificatesDownload(ByVal tipo_certificado As Integer) As String
    Dim rc As Boolean = True
    Dim lastpacket As Boolean = True

    Dim actual As String = ""
    rc = Send(&H43A, 0, tipo_certificado)
    If rc = False Then
      Return ""
    End If
    '
    ' Lectura de los bloques de datos
    '
    While (lastpacket = True) And (rc = True)

      If rc Then rc = Send(&H43B, 0)
      actual = actual + GetExtraField(1)
      lastpacket = GetBoolExtraField(2)

    End While

    '   Extra field #	Key	Type	Values
    '	1	data		Bloque de datos
    '	2	logical	Restan datos por enviar (S/N)
    '   
    If rc Then
      rc = Send(&H43C, 0)
    Else
      Send(&H43D, 0)
      Return ""
    End If
    Return actual

  End Function

#End Region

#Region "DOWNLOAD: CONSULTAR ESTADO DEL EQUIPO"
  ''' <summary>
  ''' The name matches in any case. Major and minor are compared as trimmed text, so only exactly
  ''' "1" with "0".."3" matches; a zero-padded minor such as "00" falls through to None.
  ''' </summary>
  Private Function _get_fp_version(ByVal name As String, ByVal major As String, ByVal minor As String) As EnumFiscalPrinterVersion
    If name.ToUpper = "Ceres".ToUpper Then
      If major.Trim = "1" Then
        If minor.Trim = "0" Then
          Return EnumFiscalPrinterVersion.Ceres
        End If
      End If
    End If
    If name.ToUpper = "Vesta".ToUpper Then
      If major.Trim = "1" Then
        If minor.Trim = "1" Then
          Return EnumFiscalPrinterVersion.Vesta
        End If
      End If
    End If
    If name.ToUpper = "Jano".ToUpper Then
      If major.Trim = "1" Then
        If minor.Trim = "2" Then
          Return EnumFiscalPrinterVersion.Jano
        End If
      End If
    End If
    If name.ToUpper = "Neptuno".ToUpper Then
      If major.Trim = "1" Then
        If minor.Trim = "3" Then
          Return EnumFiscalPrinterVersion.Neptuno
        End If
      End If
    End If
    Return EnumFiscalPrinterVersion.None
  End Function
  ''' <summary>
  ''' not_print True sends extension 0 instead of 1. The returned lines are RTF fragments (\par,
  ''' \cf1, \cf0) without an \rtf header. On success this also sets FiscalPrinterVersion, which
  ''' SetVATType and GetSBF read.
  ''' </summary>
  Public Function ReportMachineInformation(Optional ByVal not_print As Boolean = False, Optional ByVal not_status_info As Boolean = False, Optional ByRef fp_version As EnumFiscalPrinterVersion = EnumFiscalPrinterVersion.None) As String
    Dim report As String = ""
    Dim rc As Boolean
    Dim flag As UInt16 = 1
    If not_print = True Then
      flag = 0
    End If
    If not_status_info = True Then
      AfterCommandShowInfoCallback = False
    End If
    '
    '  522  0x20A   Get equipment status                                  R               Flags 1                Add Extra Fields 15
    '       Flags   Id  Meaning
    '   	         0   0x0000  Equipment status
    ' Extra Fields: 15
    ' Extra   Key                             Type            Access  Values
    ' Field                                                           
    '  1  Jd  Nombre del equipo      string  R       
    '  2  Jc  Codigo de país         integer R       
    '  3  Jh  Versión (mayor)        integer R       1, 2, 10.
    '  4  Ji  Versión (menor)        integer R       00…255
    '  5  Jj  Versión (compilación)  integer R       00…255
    '  6  Jk  Intelligent cutter     logical R       S - Activated
    '  7  Jl  Color de impresión       enum  R       00 - B/W; 01 - RBK; 02 – Normal
    '  8  Jm  ID del MI              string  R       Para código ver el Flags Id
    '  9  Jn  Nombre del MI          string  R       Ej. TM-U950, TM-H600, TM-T900, SII-300, DP-650r
    ' 10  Jo  Tecnología de impresión     enum  R       Para Código ver Flags Id
    ' 11  Jp  Soporte de impresión        enum  R       Para Código ver Flags Id
    ' 12  Jq  Encoders               logical R       S - Works
    ' 13  Jr  Tabla de códigos       integer RW      Ver ESC/POS
    ' 14  Js  Intensidad de impresión       boolean RW      1 - ON, 0 - OFF
    ' 15  Jt  Densidad de impresión     integer RW      00…255
    rc = Send(&H20A, flag)
    '
    ' Un Puro If para salir del metodo
    '
    If rc Then
      report = report & " \par"
      report = report & " \cf1 Nombre de la versión:\cf0                V: " + GetExtraField(3) + "." + GetExtraField(4).PadLeft(2, "0") + "  " + GetExtraField(1) + " \par"
      report = report & " \par"
      report = report & " \cf1 Versión de firmware (mayor):\cf0         " + GetExtraField(3) + " \par"
      report = report & " \cf1 Versión de firmware (menor):\cf0         " + GetExtraField(4) + " \par"
      report = report & " \cf1 Versión de firmware (compilación):\cf0   " + GetExtraField(5) + " \par"
      report = report & " \par"
      report = report & " \cf1 ID del País:\cf0                         " + GetExtraField(2) + " \par"
      report = report & " \cf1 ID del mecanismo impresor:\cf0           " + GetExtraField(6) + " \par"
      report = report & " \cf1 Nombre del mecanismo impresor:\cf0       " + GetExtraField(7) + " \par"
      FiscalPrinterVersion = _get_fp_version(GetExtraField(1), GetExtraField(3), GetExtraField(4))
      fp_version = FiscalPrinterVersion
    End If
    Return report
  End Function
  Public Function ReportMachineDateTime(Optional ByVal not_print As Boolean = False, Optional ByVal not_status_info As Boolean = False) As String
    Dim report As String = ""
    Dim fecha As String = ""
    Dim hora As String = ""

    If not_status_info = True Then
      AfterCommandShowInfoCallback = False
    End If
    ObtenerFechaHora(fecha, hora)
    report = report & " \par"
    report = report & " \cf1 Fecha:\cf0  " & fecha & " \par"
    report = report & " \cf1 Hora:\cf0   " & hora & " \par"
    Return report
  End Function
#End Region
  ''' <summary>
  ''' Sends two commands. not_status_info hides only the first one's messages, because Send sets
  ''' AfterCommandShowInfoCallback back to True after each command. Any exception returns "".
  ''' </summary>
  Public Function ReportZQtyAndRemaining(Optional ByVal not_status_info As Boolean = False) As String
    Dim report As String = ""
    Dim ultimo_cierre_z As String = ""
    Dim cierres_z_disponibles As String = ""
    Try
      If not_status_info = True Then
        AfterCommandShowInfoCallback = False
      End If
      ObtenerUltimoCierreZdeFMM(ultimo_cierre_z)
      ObtenerRemanenteCierreZdeFMM(cierres_z_disponibles)
      report = report & " \par"
      report = report & " \cf1 Último Cierre Z emitido:\cf0  " & ultimo_cierre_z & " \par"
      report = report & " \cf1 Cantidad disponible de Cierres Z:\cf0  " & cierres_z_disponibles & " \par"

      Return report
    Catch
      Return ""
    End Try

  End Function

  ''' <summary>
  ''' Each helper sends its own &amp;H20B, so the command goes out four times. not_status_info
  ''' covers only the first of them.
  ''' </summary>
  Public Function DownloadsQtyAndFiscalizationQty(Optional ByVal not_status_info As Boolean = False) As String
    Dim report As String = ""
    Dim descargas As String = ""
    Dim cierres_z As String = ""
    Dim altas As String = ""
    Dim bajas As String = ""

    Try
      If not_status_info = True Then
        AfterCommandShowInfoCallback = False
      End If
      ObtenerCantidadCierreZHistorica(cierres_z)
      ObtenerCantidadDescargasHistoricas(descargas)
      ObtenerCantidadBajasAltasFiscalesHistoricas(bajas, altas)
      report = report & " \par"
      report = report & " \cf1 Histórico de Cierres Z:\cf0  " & cierres_z & " \par"
      report = report & " \cf1 Histórico altas/bajas fiscales:\cf0  " & altas & " / " & bajas & " \par"
      report = report & " \cf1 Histórico de descargas de reportes:\cf0  " & descargas & " \par"

      Return report
    Catch
      Return ""
    End Try


  End Function

#Region "DOWNLOAD: CORRECTA SERIALIZACION + ESTADO DE LA VERSION"
  Public Function ObtenerUltimoCierreZdeFMM(ByRef cierre_z As String) As Boolean
    Try
      If Send(&H80A, 0, "83") = False Then
        Return False
      End If
      cierre_z = GetExtraField(3)
    Catch ex As Exception
      Return False
    End Try

    Return True
  End Function

  ''' <summary>
  ''' &amp;H20B is the same command GetLastFMMClosureZ sends; the remainder is read from field
  ''' 5.
  ''' </summary>
  Public Function ObtenerRemanenteCierreZdeFMM(ByRef cierre_z As String) As Boolean
    Dim restosZ As Integer = 0
    Try
      If Send(&H20B, 0) = False Then
        Return False
      End If
      cierre_z = GetExtraField(5)
      '
      '   Se descuentan 50 cierres Z del remanente.
      '   Si el resultado es negativo deja 0
      '
      restosZ = Convert.ToInt32(cierre_z)
      ' A reported 120 becomes 70, and 30 becomes 0.
      restosZ -= 50
      If (restosZ < 0) Then
        restosZ = 0
      End If
      cierre_z = restosZ.ToString.Trim
    Catch ex As Exception
      Return False
    End Try

    Return True
  End Function

  Public Function ObtenerCantidadDescargasHistoricas(ByRef qty As String) As Boolean
    Try
      If Send(&H20B, 0) = False Then
        Return False
      End If
      qty = GetExtraField(2)
    Catch ex As Exception
      Return False
    End Try
    Return True
  End Function

  Public Function ObtenerCantidadBajasAltasFiscalesHistoricas(ByRef qty_unfis As String, ByRef qty_fis As String) As Boolean
    Try
      If Send(&H20B, 0) = False Then
        Return False
      End If
      qty_unfis = GetExtraField(4)
      qty_fis = GetExtraField(3)
    Catch ex As Exception
      Return False
    End Try
    Return True
  End Function

  Public Function ObtenerCantidadCierreZHistorica(ByRef qty As String) As Boolean
    Try
      If Send(&H20B, 0) = False Then
        Return False
      End If
      qty = GetExtraField(1)
    Catch ex As Exception
      Return False
    End Try
    Return True
  End Function
#End Region

#Region "DOWNLOAD: OBTENER FECHA Y HORA RTC"
  ''' <summary>
  ''' The date field ddMMyy becomes dd/MM/yyyy, and the time HHmmss becomes
  ''' HH:mm:ss. An unconfigured or malformed value makes ParseExact or Substring throw; both outputs
  ''' then hold an RTF error line and the function returns False. Two-digit years follow the
  ''' invariant calendar's rule here, while the formatters further down always prefix "20".
  ''' </summary>
  Public Function ObtenerFechaHora(ByRef rtc_date As String, ByRef rtc_time As String) As Boolean
    '           0x502            Get equipment date and time                                     R           Ausente	   Add Extra Fields 2
    ' Extra field #	Key      Type	       Values
    '	1	        Date    "date"	    In case of unconfigured date: 0xFFFFFF. dd/mm/yy granularity
    ' 	2	        Time 	 "time"
    Dim rc As Boolean = Send(&H502, 0)
    If (rc = True) Then
      Try
        Dim dt As DateTime = DateTime.ParseExact(GetExtraField(1), "ddMMyy", System.Globalization.CultureInfo.InvariantCulture)
        rtc_date = dt.ToString("dd/MM/yyyy")

        rtc_time = GetExtraField(2).Substring(0, 2) & ":" & GetExtraField(2).Substring(2, 2) & ":" & GetExtraField(2).Substring(4, 2)


      Catch
        rtc_date = "\cf3 Pérdida de la fecha y hora (RTC error)\cf0"
        rtc_time = "\cf3 Pérdida de la fecha y hora (RTC error)\cf0"
        Return False
      End Try


    Else
      Return False
    End If
    Return True
  End Function
#End Region


  ''' <summary>
  ''' Sends &amp;H402, with extension 1 to print and 0 not to. serial_number is set only when the
  ''' command succeeds.
  ''' </summary>
  Public Function ReportSerialization(Optional ByVal not_print As Boolean = False, Optional ByVal not_status_info As Boolean = False, Optional ByRef serial_number As String = "") As String
    '
    Dim rc As Boolean
    Dim report As String = ""
    Dim flag As UInt16 = 1
    If not_print = True Then
      flag = 0
    End If
    If not_status_info = True Then
      AfterCommandShowInfoCallback = False
    End If
    '
    '   Datos de serializacion
    ' 	Extra field #	Key      Type	       Values
    '	1	        Serial    "string"	    En el caso de no encontrarse el número de serie dentro de la impresora, éste campo va vacío
    ' 	2	        Fecha     "date"	    dd/mm/yy
    rc = Send(&H402, flag)
    '
    ' Un Puro If para salir del metodo
    '
    If rc Then
      serial_number = GetExtraField(1)
      report = report & " \par"
      report = report & " \cf1 Número de serie:\cf0  " & serial_number & " \par"
      report = report & " \cf1 Fecha de serialización:\cf0  " & ReporteFiscalizationStringFormatearAfecha(GetExtraField(2)) & " \par"
      Return report
    Else
      Return ""
    End If
  End Function

#Region "REPORTE DE FISCALIZACION"
  ''' <summary>
  ''' Sends &amp;H507, with extension 1 to print and 0 not to.
  ''' </summary>
  Public Function ReportFiscalization(Optional ByVal not_print As Boolean = False, Optional ByVal not_status_info As Boolean = False) As String
    Dim rc As Boolean
    Dim report As String = ""
    Dim flag As UInt16 = 1
    If not_print = True Then
      flag = 0
    End If
    If not_status_info = True Then
      AfterCommandShowInfoCallback = False
    End If
    '
    '035        0x507            Get AFIP digital fiscalization                         R           Flags 1                   Add Extra Fields 11
    '035   Data field 1  Pname  Fiscal name	string	Fiscal name
    '035   Data field 2  NumId  Id number	    string	Fiscal identification number (only digits; 2 left digits + 8 central digits + 1 right digit). x2 ó x8 + x1
    '035   Data field 3     Pcp  POS number	integer	Printer number
    '035   Data field 4       Pb  Responsability Ar:0 Tax payer responsability
    '                                          I : Responsable Inscripto        -> 1
    '                                          N : No Responsable               -> 3
    '                                          M : Monotributista               -> 4
    '                                          E : IVA Exento                   -> 5
    '                                          T : Monotributista Social        -> 6
    '035   Data field 5  PtfA  Invoice type	enum	Tipo Tique Factura A
    '035   Data field 6  P[4]  IVA Rate Ar:0  integer	Standard IVA rate
    '035   Data field 7        Idateofaffiliation  All:1 Printer Affiliation date	    string (dd/mm/yy)	Date of affiliation
    rc = Send(&H507, flag) 'Flags 1
    '
    ' Un Puro If para salir del metodo
    '
    If rc Then
      report = report & " \par"
      report = report & " \cf1 Razón social:\cf0  " & GetExtraField(1) & " \par"
      report = report & " \cf1 Número de CUIT:\cf0  " & ReporteFiscalizationStringFormatearAcuit(GetExtraField(2)) & " \par"
      report = report & " \cf1 Número de caja:\cf0  " & GetExtraField(3) & " \par \par"
      report = report & " \cf1 Responsabilidad ante el IVA:\cf0  " & ReporteFiscalizationStringFormatearAresponsabilidad(GetExtraField(4)) & " " & " \i (" & GetExtraField(4) & ")\i0" & " " & " " & " \par"
      report = report & " \cf1 Tipo de tique factura A:\cf0  " & ReporteFiscalizationStringFormatearAtipoTiqueFacturaA(GetExtraField(5)) & " " & " \i (" & GetExtraField(5) & ")\i0" & " " & " " & " \par"
      report = report & " \cf1 Tasa de IVA estándar:\cf0  " & ReporteFiscalizationStringFormatearAtasaIVA(GetExtraField(6)) & "%" & " \par"
      report = report & " \cf1 Fecha de fiscalización:\cf0  " & ReporteFiscalizationStringFormatearAfecha(GetExtraField(7)) & "" & ""
      Return report
    Else
      Return ""
    End If
  End Function
#End Region



#Region "REPORTE DE STATUS DE MEMORIA DE TRANSACCIONES"

  ''' <summary>
  ''' On success only a line break is returned.
  ''' </summary>
  Public Function ReportJournalStatus() As String
    '  042      0x803 Get status Journal                                      R 		Flags 1 Add Extra Fields 4
    '   Flags	     Id	Meaning
    '	      0x0000	0x0000	Status of the Journal

    Dim msg = ""
    If Send(&H803, &HC20) Then
      msg = "" + vbNewLine
    End If
    '
    '   Retorno del reporte 
    ' 
    Return msg
  End Function
#End Region

  ''' <summary>
  ''' Empty input gives "(ninguna)", and any unknown value gives "(sin definir)".
  ''' </summary>
  Private Function ReporteFiscalizationStringFormatearAtipoTiqueFacturaA(ByVal str As String) As String
    Dim retval As String = "(ninguna)"
    '
    '   Verificacion si tiene forma
    If Len(str.Trim) <= 0 Then
      Return "(ninguna)"
    End If
    '
    '   Extrae el tipo de factura
    '
    Select Case str.Trim.ToUpper
      Case "0"
        retval = "Comprobantes Clase ""A"" (Normal)"
      Case "1"
        retval = "Comprobantes Clase ""A"" con leyenda"
      Case "2"
        retval = "Comprobantes Clase ""M"""

      Case Else

        retval = "(sin definir)"
    End Select

    Return retval.Trim
  End Function
  ''' <summary>
  ''' Splits the value into the 2 leading digits, the middle, and the 1 trailing digit:
  ''' "99999999995" becomes "99-99999999-5". Empty input gives "00-00000000-0".
  ''' </summary>
  Private Function ReporteFiscalizationStringFormatearAcuit(ByVal str As String) As String
    If (Len(str.Trim) <= 0) Then
      Return "00-00000000-0"
    End If
    Dim digito01 As String = str.Trim.Substring(0, 2)
    Dim digito02 As String = str.Trim.Substring(2, Len(str.Trim) - 2 - 1)
    Dim digito03 As String = str.Trim.Substring(Len(str.Trim) - 1, 1)
    '
    ' CUIT BIS + TRES
    '
    Dim bis As String = " " & digito01 & "-" & digito02 & "-" & digito03

    Return bis.Trim

  End Function
  ''' <summary>
  ''' Empty input gives "(ninguna)", and any letter outside I, N, M, E and T gives "(sin definir)".
  ''' </summary>
  Private Function ReporteFiscalizationStringFormatearAresponsabilidad(ByVal str As String) As String
    Dim retval As String = "(ninguna)"
    '
    '   Verificacion si tiene forma
    If Len(str.Trim) <= 0 Then
      Return "(ninguna)"
    End If
    '
    '   Extrae la responsabilidad ante el IVA
    '
    Select Case str.Trim.ToUpper
      Case "I"
        retval = "Responsable Inscripto"
      Case "N"
        retval = "No Responsable"
      Case "M"
        retval = "Monotributista"
      Case "E"
        retval = "IVA Exento"
      Case "T"
        retval = "Monotributista Social"
      Case Else
        retval = "(sin definir)"
    End Select

    Return retval.Trim
  End Function
  ''' <summary>
  ''' Left-pads a rate to four digits: "210" becomes "0210". Text that Val cannot read becomes
  ''' "0000", and empty text becomes four spaces.
  ''' </summary>
  Private Function ExtendTasaIVA(ByVal str As String) As String
    If str.Length <= 0 Then
      Return "    "
    ElseIf str.Length <> 4 Then
      Dim num As Integer
      Dim dst As String = ""
      num = Val(str)
      dst = num.ToString("D4")
      Return dst
    Else
      Return str
    End If
  End Function
  ''' <summary>
  ''' "2100" is shown as "21,00" and "1050" as "10,50".
  ''' </summary>
  Private Function ReporteFiscalizationStringFormatearAtasaIVA(ByVal str As String) As String
    Dim dst As String
    Try
      dst = str.Trim
      If dst.Length <= 0 Then
        Return ""
      End If

      dst = ExtendTasaIVA(dst)
      Return dst.Substring(0, 2) & "," & dst.Substring(2, 2)
    Catch ex As Exception
      Return ""
    End Try


  End Function
  ''' <summary>
  ''' Turns ddmmyy into dd/mm/20yy, always in the 2000s. Empty input gives "00/00/0000".
  ''' </summary>
  Private Function ReporteFiscalizationStringFormatearAfecha(ByVal str As String) As String

    If (Len(str.Trim) <= 0) Then
      Return "00/00/0000"
    End If
    Dim digito01 As String = str.Trim.Substring(0, 2)
    Dim digito02 As String = str.Trim.Substring(2, 2)
    Dim digito03 As String = str.Trim.Substring(4, 2)
    '
    ' DIA / MES / AÑO
    '
    Dim bis As String = " " & digito01 & "/" & digito02 & "/20" & digito03

    Return bis.Trim

  End Function



#Region "CALLBACK DLL"
  Private Sub MessageDLLNotFound()
    CallBackDelegateDLLNotFound.Invoke()
  End Sub
  Private Sub MessageDLLOnCommunication()
    CallBackDelegateDLLOnCommunication.Invoke()
  End Sub
#End Region

#Region "VERSIONES"
  Private Sub GetDLLversion()
    Dim respuesta As New System.Text.StringBuilder(MAX_ANSWER)
    Dim mayor As Integer
    Dim menor As Integer
    Dim rc As Integer = ERROR_NINGUNO
    '
    If DLLVersion.Trim.Length > 0 Then
      ' DLLVersion is cached only when it is non-empty. An empty answer or a missing DLL leaves it
      ' blank, and the next call asks again.
      Return
    End If
    '
    '   Antes de nada hay que detectar si la DLL existe o no
    '
    respuesta.Clear()
    Try
      rc = ConsultarVersionDll(respuesta, MAX_ANSWER, mayor, menor)
    Catch ex As Exception

      If ex.GetType().FullName = "System.DllNotFoundException" Then
        MessageDLLNotFound()
      End If
      Return
    End Try

    DLLVersion = respuesta.ToString

  End Sub
  Public Function ObtenerVersionDLL() As String
    GetDLLversion()
    Return DLLVersion
  End Function
#End Region

#Region "CERTIFICATES"
  ''' <summary>
  ''' Fields 1-3 describe the AFIP certificate and fields 4-6 the CF one, each counted as valid only
  ''' when its flag reads "S". In the RTF colour table, \cf1 is (0,0,139), \cf2 is (255,215,0) and
  ''' \cf3 is (226,18,29), the colour used for "Inválido" and "(Vencido)".
  ''' </summary>
  Public Sub GetCertificates(ByVal cert_type As Integer, ByRef cert_status As String, ByRef cert_info As String)
    Send(&H240, 0)
    Dim certificado_afip_valido As String = GetExtraField(1)
    Dim certificado_afip_desde As String = GetExtraField(2)
    Dim certificado_afip_hasta As String = GetExtraField(3)

    Dim certificado_cf_valido As String = GetExtraField(4)
    Dim certificado_cf_desde As String = GetExtraField(5)
    Dim certificado_cf_hasta As String = GetExtraField(6)


    ' The six fields above are taken before GetFile runs, because GetExtraField reads the answer
    ' of the last command sent. cert_type goes as decimal text in the only field of &H43A.
    cert_info = GetFile(&H43A, &H43B, &H43C, cert_type.ToString)

    Dim certificado_afip_desde_str As String = _convertddmmyy_to_date_string(certificado_afip_desde)
    Dim certificado_afip_hasta_str As String = _convertddmmyy_to_date_string(certificado_afip_hasta)
    Dim certificado_afip_valido_color As String = "cf3"
    Dim certificado_afip_valido_str As String = "Inválido"
    If certificado_afip_valido = "S" Then
      certificado_afip_valido_color = "cf0"
      certificado_afip_valido_str = "Válido"
    End If

    Dim certificado_cf_valido_color As String = "cf3"
    Dim certificado_cf_valido_str As String = "Inválido"
    If certificado_cf_valido = "S" Then
      certificado_cf_valido_color = "cf0"
      certificado_cf_valido_str = "Válido"
    End If

    Dim certificado_cf_desde_str As String = _convertddmmyy_to_date_string(certificado_cf_desde)
    Dim certificado_cf_hasta_str As String = _convertddmmyy_to_date_string(certificado_cf_hasta)

    Dim certificado_afip_fuera_de_vigencia_color As String = ""
    Dim certificado_afip_fuera_de_vigencia_str As String = ""
    If _certificate_is_expired(certificado_afip_desde_str, certificado_afip_hasta_str) Then
      certificado_afip_fuera_de_vigencia_color = "cf3"
      certificado_afip_fuera_de_vigencia_str = "(Vencido)"
    End If

    Dim certificado_cf_fuera_de_vigencia_color As String = ""
    Dim certificado_cf_fuera_de_vigencia_str As String = ""
    If _certificate_is_expired(certificado_cf_desde_str, certificado_cf_hasta_str) Then
      certificado_cf_fuera_de_vigencia_color = "cf3"
      certificado_cf_fuera_de_vigencia_str = "(Vencido)"
    End If

    cert_status = "{\rtf1\ansi{\colortbl;\red0\green0\blue139;\red255\green215\blue0;\red226\green18\blue29;}"
    cert_status = cert_status & " \par"
    cert_status = cert_status & " \cf1 Certificado AFIP:\cf    " & "\" & certificado_afip_valido_color & " " & certificado_afip_valido_str & "\cf \par"
    cert_status = cert_status & " \cf1            desde:\cf    " & certificado_afip_desde_str & "\cf \par"
    cert_status = cert_status & " \cf1            hasta:\cf    " & certificado_afip_hasta_str & "\cf \par"
    cert_status = cert_status & " \cf1                  \cf    " & "\" & certificado_afip_fuera_de_vigencia_color & " " & certificado_afip_fuera_de_vigencia_str & "\cf" & " \par"

    cert_status = cert_status & " \par"
    cert_status = cert_status & " \par"

    cert_status = cert_status & " \cf1 Certificado C.F.:\cf    " & "\" & certificado_cf_valido_color & " " & certificado_cf_valido_str & "\cf \par"
    cert_status = cert_status & " \cf1            desde:\cf    " & certificado_cf_desde_str & "\cf \par"
    cert_status = cert_status & " \cf1            hasta:\cf    " & certificado_cf_hasta_str & "\cf \par"
    cert_status = cert_status & " \cf1                  \cf    " & "\" & certificado_cf_fuera_de_vigencia_color & " " & certificado_cf_fuera_de_vigencia_str & "\cf" & " \par"
    cert_status = cert_status & " \par}"
    Return

  End Sub
  ''' <summary>
  ''' Today comes from the printer clock through ObtenerFechaHora, one &amp;H502 per call, not from
  ''' the PC. Any date that fails to parse, including the RTC error text, counts as expired. The
  ''' range is inclusive: a today equal to date_to is not expired.
  ''' </summary>
  Private Function _certificate_is_expired(ByVal date_from_str As String, ByVal date_to_str As String) As Boolean
    'Primero tomar la fecha de hoy
    Dim rc_dd_mm_yyyy_today As String = ""
    Dim rc_hh_mm_ss_today As String = ""
    Dim date_today As DateTime
    Dim date_from As DateTime
    Dim date_to As DateTime
    Dim rc_cmp As Integer

    Try
      ObtenerFechaHora(rc_dd_mm_yyyy_today, rc_hh_mm_ss_today)
      date_today = DateTime.ParseExact(rc_dd_mm_yyyy_today, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
      date_from = DateTime.ParseExact(date_from_str, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
      date_to = DateTime.ParseExact(date_to_str, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)

    Catch ex As Exception
      Return True
    End Try
    rc_cmp = Date.Compare(date_today, date_from)
    If rc_cmp < 0 Then
      Return True
    End If

    rc_cmp = Date.Compare(date_today, date_to)
    If rc_cmp > 0 Then
      Return True
    End If
    Return False
  End Function
  ''' <summary>
  ''' Same layout with "20" prefixed to the year; fewer than six characters returns "". The result
  ''' is the dd/MM/yyyy form that _certificate_is_expired parses.
  ''' </summary>
  Public Function _convertddmmyy_to_date_string(ByVal source As String) As String
    Dim retval As String = ""
    Try
      retval = retval & source.Substring(0, 2) & "/" & source.Substring(2, 2) & "/20" & source.Substring(4, 2)

    Catch
      Return ""
    End Try

    Return retval
  End Function
#End Region

  ''' <summary>
  ''' Sets the flag that Send puts back to True after each command.
  ''' </summary>
  Public Sub AfterCommandShowInfoEnable(ByVal Enable As Boolean)
    AfterCommandShowInfoCallback = Enable
  End Sub

End Module
