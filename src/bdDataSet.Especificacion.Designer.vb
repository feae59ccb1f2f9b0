Partial Public Class bdDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EspecificacionDataTable
        Inherits Global.System.Data.TypedTableBase(Of EspecificacionRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As bdDataSet = New bdDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "EspecificacionDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Tabla_ResultadosDataTable
        Inherits Global.System.Data.TypedTableBase(Of Tabla_ResultadosRow)
        
        Private columnIndice As Global.System.Data.DataColumn
        
        Private columnZona As Global.System.Data.DataColumn
        
        Private columnNombre_Local As Global.System.Data.DataColumn
        
        Private columnImprimir_Impulsion As Global.System.Data.DataColumn
        
        Private columnImprimir_Retorno As Global.System.Data.DataColumn
        
        Private columnCompuerta_Activada As Global.System.Data.DataColumn
        
        Private columnCompuerta_R_Activada As Global.System.Data.DataColumn
        
        Private columnQ As Global.System.Data.DataColumn
        
        Private columnRenovaciones As Global.System.Data.DataColumn
        
        Private columnDelta_T As Global.System.Data.DataColumn
        
        Private columnPotencia As Global.System.Data.DataColumn
        
        Private columnPotencia_m2 As Global.System.Data.DataColumn
        
        Private columnN_Dif As Global.System.Data.DataColumn
        
        Private columnProfundidad As Global.System.Data.DataColumn
        
        Private columnAncho As Global.System.Data.DataColumn
        
        Private columnAltura As Global.System.Data.DataColumn
        
        Private columnAltura_Dif As Global.System.Data.DataColumn
        
        Private columnA1 As Global.System.Data.DataColumn
        
        Private columnA2 As Global.System.Data.DataColumn
        
        Private columnB1 As Global.System.Data.DataColumn
        
        Private columnB2 As Global.System.Data.DataColumn
        
        Private columnRuta_Geometria As Global.System.Data.DataColumn
        
        Private columnRuta_Foto As Global.System.Data.DataColumn
        
        Private columnRuta_Plano As Global.System.Data.DataColumn
        
        Private columnReferencia As Global.System.Data.DataColumn
        
        Private columnEspecificacion As Global.System.Data.DataColumn
        
        Private columnQ_Dif As Global.System.Data.DataColumn
        
        Private columnAk As Global.System.Data.DataColumn
        
        Private columnVk As Global.System.Data.DataColumn
        
        Private columnVmax As Global.System.Data.DataColumn
        
        Private columnVres As Global.System.Data.DataColumn
        
        Private columnDelta_T_Max As Global.System.Data.DataColumn
        
        Private columndP0 As Global.System.Data.DataColumn
        
        Private columndP1 As Global.System.Data.DataColumn
        
        Private columndP2 As Global.System.Data.DataColumn
        
        Private columnLw0 As Global.System.Data.DataColumn
        
        Private columnLw1 As Global.System.Data.DataColumn
        
        Private columnLw2 As Global.System.Data.DataColumn
        
        Private columnLp0 As Global.System.Data.DataColumn
        
        Private columnLp1 As Global.System.Data.DataColumn
        
        Private columnLp2 As Global.System.Data.DataColumn
        
        Private columnLw63 As Global.System.Data.DataColumn
        
        Private columnLw125 As Global.System.Data.DataColumn
        
        Private columnLw250 As Global.System.Data.DataColumn
        
        Private columnLw500 As Global.System.Data.DataColumn
        
        Private columnLw1K As Global.System.Data.DataColumn
        
        Private columnLw2K As Global.System.Data.DataColumn
        
        Private columnLw4K As Global.System.Data.DataColumn
        
        Private columnLw8K As Global.System.Data.DataColumn
        
        Private columnNRMIN As Global.System.Data.DataColumn
        
        Private columnFact_Induccion As Global.System.Data.DataColumn
        
        Private columnAbs_Acustica As Global.System.Data.DataColumn
        
        Private columnTitulo_Curvas As Global.System.Data.DataColumn
        
        Private columnRuta_Vena_Planta As Global.System.Data.DataColumn
        
        Private columnRuta_Vena_Seccion As Global.System.Data.DataColumn
        
        Private columnRuta_Vena_Planta_Extended As Global.System.Data.DataColumn
        
        Private columnRuta_Vena_Seccion_Extended As Global.System.Data.DataColumn
        
        Private columnValor_Iso1 As Global.System.Data.DataColumn
        
        Private columnValor_Iso2 As Global.System.Data.DataColumn
        
        Private columnValor_Iso3 As Global.System.Data.DataColumn
        
        Private columnRuta_Espectro As Global.System.Data.DataColumn
        
        Private columnParametroCalculo As Global.System.Data.DataColumn
        
        Private columnQ_R As Global.System.Data.DataColumn
        
        Private columnN_Dif_R As Global.System.Data.DataColumn
        
        Private columnAltura_Dif_R As Global.System.Data.DataColumn
        
        Private columnRuta_Foto_R As Global.System.Data.DataColumn
        
        Private columnReferencia_R As Global.System.Data.DataColumn
        
        Private columnEspecificacion_R As Global.System.Data.DataColumn
        
        Private columnQ_Dif_R As Global.System.Data.DataColumn
        
        Private columnAk_R As Global.System.Data.DataColumn
        
        Private columnVk_R As Global.System.Data.DataColumn
        
        Private columndP0_R As Global.System.Data.DataColumn
        
        Private columndP1_R As Global.System.Data.DataColumn
        
        Private columndP2_R As Global.System.Data.DataColumn
        
        Private columnLw0_R As Global.System.Data.DataColumn
        
        Private columnLw1_R As Global.System.Data.DataColumn
        
        Private columnLw2_R As Global.System.Data.DataColumn
        
        Private columnLp0_R As Global.System.Data.DataColumn
        
        Private columnLp1_R As Global.System.Data.DataColumn
        
        Private columnLp2_R As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Tabla_Resultados"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IndiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZonaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZona
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nombre_LocalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNombre_Local
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Imprimir_ImpulsionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImprimir_Impulsion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Imprimir_RetornoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImprimir_Retorno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compuerta_ActivadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompuerta_Activada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compuerta_R_ActivadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompuerta_R_Activada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RenovacionesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenovaciones
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Delta_TColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelta_T
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PotenciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPotencia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Potencia_m2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPotencia_m2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property N_DifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_Dif
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProfundidadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfundidad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AnchoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAncho
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AlturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAltura
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Altura_DifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAltura_Dif
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property B1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property B2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ruta_GeometriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuta_Geometria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ruta_FotoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuta_Foto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ruta_PlanoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuta_Plano
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReferenciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferencia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EspecificacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEspecificacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Q_DifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQ_Dif
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VmaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVmax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVres
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Delta_T_MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDelta_T_Max
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dP0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndP0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dP1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndP1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dP2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndP2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lp0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLp0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lp1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLp1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lp2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLp2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw63Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw63
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw125Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw125
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw250Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw250
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw500Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw500
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw1KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw1K
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw2KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw2K
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw4KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw4K
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw8KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw8K
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NRMINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNRMIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fact_InduccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFact_Induccion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Abs_AcusticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbs_Acustica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Titulo_CurvasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitulo_Curvas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ruta_Vena_PlantaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuta_Vena_Planta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ruta_Vena_SeccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuta_Vena_Seccion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ruta_Vena_Planta_ExtendedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuta_Vena_Planta_Extended
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ruta_Vena_Seccion_ExtendedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuta_Vena_Seccion_Extended
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Valor_Iso1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnValor_Iso1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Valor_Iso2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnValor_Iso2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Valor_Iso3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnValor_Iso3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ruta_EspectroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuta_Espectro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParametroCalculoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParametroCalculo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Q_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQ_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property N_Dif_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_Dif_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Altura_Dif_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAltura_Dif_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ruta_Foto_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRuta_Foto_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Referencia_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferencia_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Especificacion_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEspecificacion_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Q_Dif_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQ_Dif_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ak_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAk_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Vk_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVk_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dP0_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndP0_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dP1_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndP1_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dP2_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndP2_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw0_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw0_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw1_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw1_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lw2_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLw2_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lp0_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLp0_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lp1_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLp1_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lp2_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLp2_R
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Tabla_ResultadosRow
            Get
                Return CType(Me.Rows(index),Tabla_ResultadosRow)
            End Get
        End Property
        
        Public Event Tabla_ResultadosRowChanging As Tabla_ResultadosRowChangeEventHandler
        
        Public Event Tabla_ResultadosRowChanged As Tabla_ResultadosRowChangeEventHandler
        
        Public Event Tabla_ResultadosRowDeleting As Tabla_ResultadosRowChangeEventHandler
        
        Public Event Tabla_ResultadosRowDeleted As Tabla_ResultadosRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTabla_ResultadosRow(ByVal row As Tabla_ResultadosRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
