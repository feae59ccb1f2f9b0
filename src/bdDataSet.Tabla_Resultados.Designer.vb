Partial Public Class bdDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Tabla_ResultadosDataTable
        Inherits Global.System.Data.TypedTableBase(Of Tabla_ResultadosRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTabla_ResultadosRow(ByVal Zona As String, ByVal Nombre_Local As String, ByVal Imprimir_Impulsion As Boolean, ByVal Imprimir_Retorno As Boolean, ByVal Compuerta_Activada As Boolean, ByVal Compuerta_R_Activada As Boolean, ByVal Q As String, ByVal Renovaciones As String, ByVal Delta_T As String, ByVal Potencia As String, ByVal Potencia_m2 As String, ByVal N_Dif As String, ByVal Profundidad As String, ByVal Ancho As String, ByVal Altura As String, ByVal Altura_Dif As String, ByVal A1 As String, ByVal A2 As String, ByVal B1 As String, ByVal B2 As String, ByVal Ruta_Geometria As String, ByVal Ruta_Foto As String, ByVal Ruta_Plano As String, ByVal Referencia As String, ByVal Especificacion As String, ByVal Q_Dif As String, ByVal Ak As String, ByVal Vk As String, ByVal Vmax As String, ByVal Vres As String, ByVal Delta_T_Max As String, ByVal dP0 As String, ByVal dP1 As String, ByVal dP2 As String, ByVal Lw0 As String, ByVal Lw1 As String, ByVal Lw2 As String, ByVal Lp0 As String, ByVal Lp1 As String, ByVal Lp2 As String, ByVal Lw63 As String, ByVal Lw125 As String, ByVal Lw250 As String, ByVal Lw500 As String, ByVal Lw1K As String, ByVal Lw2K As String, ByVal Lw4K As String, ByVal Lw8K As String, ByVal NRMIN As String, ByVal Fact_Induccion As String, ByVal Abs_Acustica As String, ByVal Titulo_Curvas As String, ByVal Ruta_Vena_Planta As String, ByVal Ruta_Vena_Seccion As String, ByVal Ruta_Vena_Planta_Extended As String, ByVal Ruta_Vena_Seccion_Extended As String, ByVal Valor_Iso1 As String, ByVal Valor_Iso2 As String, ByVal Valor_Iso3 As String, ByVal Ruta_Espectro As String, ByVal ParametroCalculo As String, ByVal Q_R As String, ByVal N_Dif_R As String, ByVal Altura_Dif_R As String, ByVal Ruta_Foto_R As String, ByVal Referencia_R As String, ByVal Especificacion_R As String, ByVal Q_Dif_R As String, ByVal Ak_R As String, ByVal Vk_R As String, ByVal dP0_R As String, ByVal dP1_R As String, ByVal dP2_R As String, ByVal Lw0_R As String, ByVal Lw1_R As String, ByVal Lw2_R As String, ByVal Lp0_R As String, ByVal Lp1_R As String, ByVal Lp2_R As String) As Tabla_ResultadosRow
            Dim rowTabla_ResultadosRow As Tabla_ResultadosRow = CType(Me.NewRow,Tabla_ResultadosRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Zona, Nombre_Local, Imprimir_Impulsion, Imprimir_Retorno, Compuerta_Activada, Compuerta_R_Activada, Q, Renovaciones, Delta_T, Potencia, Potencia_m2, N_Dif, Profundidad, Ancho, Altura, Altura_Dif, A1, A2, B1, B2, Ruta_Geometria, Ruta_Foto, Ruta_Plano, Referencia, Especificacion, Q_Dif, Ak, Vk, Vmax, Vres, Delta_T_Max, dP0, dP1, dP2, Lw0, Lw1, Lw2, Lp0, Lp1, Lp2, Lw63, Lw125, Lw250, Lw500, Lw1K, Lw2K, Lw4K, Lw8K, NRMIN, Fact_Induccion, Abs_Acustica, Titulo_Curvas, Ruta_Vena_Planta, Ruta_Vena_Seccion, Ruta_Vena_Planta_Extended, Ruta_Vena_Seccion_Extended, Valor_Iso1, Valor_Iso2, Valor_Iso3, Ruta_Espectro, ParametroCalculo, Q_R, N_Dif_R, Altura_Dif_R, Ruta_Foto_R, Referencia_R, Especificacion_R, Q_Dif_R, Ak_R, Vk_R, dP0_R, dP1_R, dP2_R, Lw0_R, Lw1_R, Lw2_R, Lp0_R, Lp1_R, Lp2_R}
            rowTabla_ResultadosRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTabla_ResultadosRow)
            Return rowTabla_ResultadosRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Tabla_ResultadosDataTable = CType(MyBase.Clone,Tabla_ResultadosDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Tabla_ResultadosDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIndice = MyBase.Columns("Indice")
            Me.columnZona = MyBase.Columns("Zona")
            Me.columnNombre_Local = MyBase.Columns("Nombre_Local")
            Me.columnImprimir_Impulsion = MyBase.Columns("Imprimir_Impulsion")
            Me.columnImprimir_Retorno = MyBase.Columns("Imprimir_Retorno")
            Me.columnCompuerta_Activada = MyBase.Columns("Compuerta_Activada")
            Me.columnCompuerta_R_Activada = MyBase.Columns("Compuerta_R_Activada")
            Me.columnQ = MyBase.Columns("Q")
            Me.columnRenovaciones = MyBase.Columns("Renovaciones")
            Me.columnDelta_T = MyBase.Columns("Delta_T")
            Me.columnPotencia = MyBase.Columns("Potencia")
            Me.columnPotencia_m2 = MyBase.Columns("Potencia_m2")
            Me.columnN_Dif = MyBase.Columns("N_Dif")
            Me.columnProfundidad = MyBase.Columns("Profundidad")
            Me.columnAncho = MyBase.Columns("Ancho")
            Me.columnAltura = MyBase.Columns("Altura")
            Me.columnAltura_Dif = MyBase.Columns("Altura_Dif")
            Me.columnA1 = MyBase.Columns("A1")
            Me.columnA2 = MyBase.Columns("A2")
            Me.columnB1 = MyBase.Columns("B1")
            Me.columnB2 = MyBase.Columns("B2")
            Me.columnRuta_Geometria = MyBase.Columns("Ruta_Geometria")
            Me.columnRuta_Foto = MyBase.Columns("Ruta_Foto")
            Me.columnRuta_Plano = MyBase.Columns("Ruta_Plano")
            Me.columnReferencia = MyBase.Columns("Referencia")
            Me.columnEspecificacion = MyBase.Columns("Especificacion")
            Me.columnQ_Dif = MyBase.Columns("Q_Dif")
            Me.columnAk = MyBase.Columns("Ak")
            Me.columnVk = MyBase.Columns("Vk")
            Me.columnVmax = MyBase.Columns("Vmax")
            Me.columnVres = MyBase.Columns("Vres")
            Me.columnDelta_T_Max = MyBase.Columns("Delta_T_Max")
            Me.columndP0 = MyBase.Columns("dP0")
            Me.columndP1 = MyBase.Columns("dP1")
            Me.columndP2 = MyBase.Columns("dP2")
            Me.columnLw0 = MyBase.Columns("Lw0")
            Me.columnLw1 = MyBase.Columns("Lw1")
            Me.columnLw2 = MyBase.Columns("Lw2")
            Me.columnLp0 = MyBase.Columns("Lp0")
            Me.columnLp1 = MyBase.Columns("Lp1")
            Me.columnLp2 = MyBase.Columns("Lp2")
            Me.columnLw63 = MyBase.Columns("Lw63")
            Me.columnLw125 = MyBase.Columns("Lw125")
            Me.columnLw250 = MyBase.Columns("Lw250")
            Me.columnLw500 = MyBase.Columns("Lw500")
            Me.columnLw1K = MyBase.Columns("Lw1K")
            Me.columnLw2K = MyBase.Columns("Lw2K")
            Me.columnLw4K = MyBase.Columns("Lw4K")
            Me.columnLw8K = MyBase.Columns("Lw8K")
            Me.columnNRMIN = MyBase.Columns("NRMIN")
            Me.columnFact_Induccion = MyBase.Columns("Fact_Induccion")
            Me.columnAbs_Acustica = MyBase.Columns("Abs_Acustica")
            Me.columnTitulo_Curvas = MyBase.Columns("Titulo_Curvas")
            Me.columnRuta_Vena_Planta = MyBase.Columns("Ruta_Vena_Planta")
            Me.columnRuta_Vena_Seccion = MyBase.Columns("Ruta_Vena_Seccion")
            Me.columnRuta_Vena_Planta_Extended = MyBase.Columns("Ruta_Vena_Planta_Extended")
            Me.columnRuta_Vena_Seccion_Extended = MyBase.Columns("Ruta_Vena_Seccion_Extended")
            Me.columnValor_Iso1 = MyBase.Columns("Valor_Iso1")
            Me.columnValor_Iso2 = MyBase.Columns("Valor_Iso2")
            Me.columnValor_Iso3 = MyBase.Columns("Valor_Iso3")
            Me.columnRuta_Espectro = MyBase.Columns("Ruta_Espectro")
            Me.columnParametroCalculo = MyBase.Columns("ParametroCalculo")
            Me.columnQ_R = MyBase.Columns("Q_R")
            Me.columnN_Dif_R = MyBase.Columns("N_Dif_R")
            Me.columnAltura_Dif_R = MyBase.Columns("Altura_Dif_R")
            Me.columnRuta_Foto_R = MyBase.Columns("Ruta_Foto_R")
            Me.columnReferencia_R = MyBase.Columns("Referencia_R")
            Me.columnEspecificacion_R = MyBase.Columns("Especificacion_R")
            Me.columnQ_Dif_R = MyBase.Columns("Q_Dif_R")
            Me.columnAk_R = MyBase.Columns("Ak_R")
            Me.columnVk_R = MyBase.Columns("Vk_R")
            Me.columndP0_R = MyBase.Columns("dP0_R")
            Me.columndP1_R = MyBase.Columns("dP1_R")
            Me.columndP2_R = MyBase.Columns("dP2_R")
            Me.columnLw0_R = MyBase.Columns("Lw0_R")
            Me.columnLw1_R = MyBase.Columns("Lw1_R")
            Me.columnLw2_R = MyBase.Columns("Lw2_R")
            Me.columnLp0_R = MyBase.Columns("Lp0_R")
            Me.columnLp1_R = MyBase.Columns("Lp1_R")
            Me.columnLp2_R = MyBase.Columns("Lp2_R")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIndice = New Global.System.Data.DataColumn("Indice", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndice)
            Me.columnZona = New Global.System.Data.DataColumn("Zona", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZona)
            Me.columnNombre_Local = New Global.System.Data.DataColumn("Nombre_Local", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNombre_Local)
            Me.columnImprimir_Impulsion = New Global.System.Data.DataColumn("Imprimir_Impulsion", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImprimir_Impulsion)
            Me.columnImprimir_Retorno = New Global.System.Data.DataColumn("Imprimir_Retorno", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImprimir_Retorno)
            Me.columnCompuerta_Activada = New Global.System.Data.DataColumn("Compuerta_Activada", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompuerta_Activada)
            Me.columnCompuerta_R_Activada = New Global.System.Data.DataColumn("Compuerta_R_Activada", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompuerta_R_Activada)
            Me.columnQ = New Global.System.Data.DataColumn("Q", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQ)
            Me.columnRenovaciones = New Global.System.Data.DataColumn("Renovaciones", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenovaciones)
            Me.columnDelta_T = New Global.System.Data.DataColumn("Delta_T", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelta_T)
            Me.columnPotencia = New Global.System.Data.DataColumn("Potencia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPotencia)
            Me.columnPotencia_m2 = New Global.System.Data.DataColumn("Potencia_m2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPotencia_m2)
            Me.columnN_Dif = New Global.System.Data.DataColumn("N_Dif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_Dif)
            Me.columnProfundidad = New Global.System.Data.DataColumn("Profundidad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfundidad)
            Me.columnAncho = New Global.System.Data.DataColumn("Ancho", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAncho)
            Me.columnAltura = New Global.System.Data.DataColumn("Altura", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAltura)
            Me.columnAltura_Dif = New Global.System.Data.DataColumn("Altura_Dif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAltura_Dif)
            Me.columnA1 = New Global.System.Data.DataColumn("A1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA1)
            Me.columnA2 = New Global.System.Data.DataColumn("A2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA2)
            Me.columnB1 = New Global.System.Data.DataColumn("B1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB1)
            Me.columnB2 = New Global.System.Data.DataColumn("B2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB2)
            Me.columnRuta_Geometria = New Global.System.Data.DataColumn("Ruta_Geometria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRuta_Geometria)
            Me.columnRuta_Foto = New Global.System.Data.DataColumn("Ruta_Foto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRuta_Foto)
            Me.columnRuta_Plano = New Global.System.Data.DataColumn("Ruta_Plano", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRuta_Plano)
            Me.columnReferencia = New Global.System.Data.DataColumn("Referencia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferencia)
            Me.columnEspecificacion = New Global.System.Data.DataColumn("Especificacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEspecificacion)
            Me.columnQ_Dif = New Global.System.Data.DataColumn("Q_Dif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQ_Dif)
            Me.columnAk = New Global.System.Data.DataColumn("Ak", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAk)
            Me.columnVk = New Global.System.Data.DataColumn("Vk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVk)
            Me.columnVmax = New Global.System.Data.DataColumn("Vmax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVmax)
            Me.columnVres = New Global.System.Data.DataColumn("Vres", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVres)
            Me.columnDelta_T_Max = New Global.System.Data.DataColumn("Delta_T_Max", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDelta_T_Max)
            Me.columndP0 = New Global.System.Data.DataColumn("dP0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndP0)
            Me.columndP1 = New Global.System.Data.DataColumn("dP1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndP1)
            Me.columndP2 = New Global.System.Data.DataColumn("dP2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndP2)
            Me.columnLw0 = New Global.System.Data.DataColumn("Lw0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw0)
            Me.columnLw1 = New Global.System.Data.DataColumn("Lw1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw1)
            Me.columnLw2 = New Global.System.Data.DataColumn("Lw2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw2)
            Me.columnLp0 = New Global.System.Data.DataColumn("Lp0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLp0)
            Me.columnLp1 = New Global.System.Data.DataColumn("Lp1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLp1)
            Me.columnLp2 = New Global.System.Data.DataColumn("Lp2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLp2)
            Me.columnLw63 = New Global.System.Data.DataColumn("Lw63", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw63)
            Me.columnLw125 = New Global.System.Data.DataColumn("Lw125", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw125)
            Me.columnLw250 = New Global.System.Data.DataColumn("Lw250", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw250)
            Me.columnLw500 = New Global.System.Data.DataColumn("Lw500", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw500)
            Me.columnLw1K = New Global.System.Data.DataColumn("Lw1K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw1K)
            Me.columnLw2K = New Global.System.Data.DataColumn("Lw2K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw2K)
            Me.columnLw4K = New Global.System.Data.DataColumn("Lw4K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw4K)
            Me.columnLw8K = New Global.System.Data.DataColumn("Lw8K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw8K)
            Me.columnNRMIN = New Global.System.Data.DataColumn("NRMIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNRMIN)
            Me.columnFact_Induccion = New Global.System.Data.DataColumn("Fact_Induccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFact_Induccion)
            Me.columnAbs_Acustica = New Global.System.Data.DataColumn("Abs_Acustica", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbs_Acustica)
            Me.columnTitulo_Curvas = New Global.System.Data.DataColumn("Titulo_Curvas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitulo_Curvas)
            Me.columnRuta_Vena_Planta = New Global.System.Data.DataColumn("Ruta_Vena_Planta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRuta_Vena_Planta)
            Me.columnRuta_Vena_Seccion = New Global.System.Data.DataColumn("Ruta_Vena_Seccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRuta_Vena_Seccion)
            Me.columnRuta_Vena_Planta_Extended = New Global.System.Data.DataColumn("Ruta_Vena_Planta_Extended", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRuta_Vena_Planta_Extended)
            Me.columnRuta_Vena_Seccion_Extended = New Global.System.Data.DataColumn("Ruta_Vena_Seccion_Extended", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRuta_Vena_Seccion_Extended)
            Me.columnValor_Iso1 = New Global.System.Data.DataColumn("Valor_Iso1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValor_Iso1)
            Me.columnValor_Iso2 = New Global.System.Data.DataColumn("Valor_Iso2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValor_Iso2)
            Me.columnValor_Iso3 = New Global.System.Data.DataColumn("Valor_Iso3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValor_Iso3)
            Me.columnRuta_Espectro = New Global.System.Data.DataColumn("Ruta_Espectro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRuta_Espectro)
            Me.columnParametroCalculo = New Global.System.Data.DataColumn("ParametroCalculo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParametroCalculo)
            Me.columnQ_R = New Global.System.Data.DataColumn("Q_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQ_R)
            Me.columnN_Dif_R = New Global.System.Data.DataColumn("N_Dif_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_Dif_R)
            Me.columnAltura_Dif_R = New Global.System.Data.DataColumn("Altura_Dif_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAltura_Dif_R)
            Me.columnRuta_Foto_R = New Global.System.Data.DataColumn("Ruta_Foto_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRuta_Foto_R)
            Me.columnReferencia_R = New Global.System.Data.DataColumn("Referencia_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferencia_R)
            Me.columnEspecificacion_R = New Global.System.Data.DataColumn("Especificacion_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEspecificacion_R)
            Me.columnQ_Dif_R = New Global.System.Data.DataColumn("Q_Dif_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQ_Dif_R)
            Me.columnAk_R = New Global.System.Data.DataColumn("Ak_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAk_R)
            Me.columnVk_R = New Global.System.Data.DataColumn("Vk_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVk_R)
            Me.columndP0_R = New Global.System.Data.DataColumn("dP0_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndP0_R)
            Me.columndP1_R = New Global.System.Data.DataColumn("dP1_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndP1_R)
            Me.columndP2_R = New Global.System.Data.DataColumn("dP2_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndP2_R)
            Me.columnLw0_R = New Global.System.Data.DataColumn("Lw0_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw0_R)
            Me.columnLw1_R = New Global.System.Data.DataColumn("Lw1_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw1_R)
            Me.columnLw2_R = New Global.System.Data.DataColumn("Lw2_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLw2_R)
            Me.columnLp0_R = New Global.System.Data.DataColumn("Lp0_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLp0_R)
            Me.columnLp1_R = New Global.System.Data.DataColumn("Lp1_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLp1_R)
            Me.columnLp2_R = New Global.System.Data.DataColumn("Lp2_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLp2_R)
            Me.columnIndice.AutoIncrement = true
            Me.columnIndice.AutoIncrementSeed = -1
            Me.columnIndice.AutoIncrementStep = -1
            Me.columnZona.MaxLength = 255
            Me.columnNombre_Local.MaxLength = 255
            Me.columnQ.MaxLength = 255
            Me.columnRenovaciones.MaxLength = 255
            Me.columnDelta_T.MaxLength = 255
            Me.columnPotencia.MaxLength = 255
            Me.columnPotencia_m2.MaxLength = 255
            Me.columnN_Dif.MaxLength = 255
            Me.columnProfundidad.MaxLength = 255
            Me.columnAncho.MaxLength = 255
            Me.columnAltura.MaxLength = 255
            Me.columnAltura_Dif.MaxLength = 255
            Me.columnA1.MaxLength = 255
            Me.columnA2.MaxLength = 255
            Me.columnB1.MaxLength = 255
            Me.columnB2.MaxLength = 255
            Me.columnRuta_Geometria.MaxLength = 536870910
            Me.columnRuta_Foto.MaxLength = 536870910
            Me.columnRuta_Plano.MaxLength = 536870910
            Me.columnReferencia.MaxLength = 255
            Me.columnEspecificacion.MaxLength = 536870910
            Me.columnQ_Dif.MaxLength = 255
            Me.columnAk.MaxLength = 255
            Me.columnVk.MaxLength = 255
            Me.columnVmax.MaxLength = 255
            Me.columnVres.MaxLength = 255
            Me.columnDelta_T_Max.MaxLength = 255
            Me.columndP0.MaxLength = 255
            Me.columndP1.MaxLength = 255
            Me.columndP2.MaxLength = 255
            Me.columnLw0.MaxLength = 255
            Me.columnLw1.MaxLength = 255
            Me.columnLw2.MaxLength = 255
            Me.columnLp0.MaxLength = 255
            Me.columnLp1.MaxLength = 255
            Me.columnLp2.MaxLength = 255
            Me.columnLw63.MaxLength = 255
            Me.columnLw125.MaxLength = 255
            Me.columnLw250.MaxLength = 255
            Me.columnLw500.MaxLength = 255
            Me.columnLw1K.MaxLength = 255
            Me.columnLw2K.MaxLength = 255
            Me.columnLw4K.MaxLength = 255
            Me.columnLw8K.MaxLength = 255
            Me.columnNRMIN.MaxLength = 255
            Me.columnFact_Induccion.MaxLength = 255
            Me.columnAbs_Acustica.MaxLength = 255
            Me.columnTitulo_Curvas.MaxLength = 255
            Me.columnRuta_Vena_Planta.MaxLength = 536870910
            Me.columnRuta_Vena_Seccion.MaxLength = 536870910
            Me.columnRuta_Vena_Planta_Extended.MaxLength = 536870910
            Me.columnRuta_Vena_Seccion_Extended.MaxLength = 536870910
            Me.columnValor_Iso1.MaxLength = 255
            Me.columnValor_Iso2.MaxLength = 255
            Me.columnValor_Iso3.MaxLength = 255
            Me.columnRuta_Espectro.MaxLength = 536870910
            Me.columnParametroCalculo.MaxLength = 255
            Me.columnQ_R.MaxLength = 255
            Me.columnN_Dif_R.MaxLength = 255
            Me.columnAltura_Dif_R.MaxLength = 255
            Me.columnRuta_Foto_R.MaxLength = 536870910
            Me.columnReferencia_R.MaxLength = 255
            Me.columnEspecificacion_R.MaxLength = 255
            Me.columnQ_Dif_R.MaxLength = 255
            Me.columnAk_R.MaxLength = 255
            Me.columnVk_R.MaxLength = 255
            Me.columndP0_R.MaxLength = 255
            Me.columndP1_R.MaxLength = 255
            Me.columndP2_R.MaxLength = 255
            Me.columnLw0_R.MaxLength = 255
            Me.columnLw1_R.MaxLength = 255
            Me.columnLw2_R.MaxLength = 255
            Me.columnLp0_R.MaxLength = 255
            Me.columnLp1_R.MaxLength = 255
            Me.columnLp2_R.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTabla_ResultadosRow() As Tabla_ResultadosRow
            Return CType(Me.NewRow,Tabla_ResultadosRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Tabla_ResultadosRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Tabla_ResultadosRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Tabla_ResultadosRowChanged(Me, New Tabla_ResultadosRowChangeEvent(CType(e.Row,Tabla_ResultadosRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Tabla_ResultadosRowChanging(Me, New Tabla_ResultadosRowChangeEvent(CType(e.Row,Tabla_ResultadosRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Tabla_ResultadosRowDeleted(Me, New Tabla_ResultadosRowChangeEvent(CType(e.Row,Tabla_ResultadosRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Tabla_ResultadosRowDeleting(Me, New Tabla_ResultadosRowChangeEvent(CType(e.Row,Tabla_ResultadosRow), e.Action))
        End Sub
        
    End Class
    
End Class
