Option Strict Off
Option Explicit On

Partial Public Class bdDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Tabla_Resultados_AcusticosRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25Null()
            Me(Me.tableTabla_Resultados_Acusticos._25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnidadNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados_Acusticos.UnidadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnidadNull()
            Me(Me.tableTabla_Resultados_Acusticos.UnidadColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EspecificacionRow
        Inherits Global.System.Data.DataRow
        
        Private tableEspecificacion As EspecificacionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEspecificacion = CType(Me.Table,EspecificacionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cantidad() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEspecificacion.CantidadColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Cantidad' de la tabla 'Especificacion' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEspecificacion.CantidadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Referencia() As String
            Get
                Try 
                    Return CType(Me(Me.tableEspecificacion.ReferenciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Referencia' de la tabla 'Especificacion' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEspecificacion.ReferenciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Especificacion() As String
            Get
                Try 
                    Return CType(Me(Me.tableEspecificacion.EspecificacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Especificacion' de la tabla 'Especificacion' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEspecificacion.EspecificacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RutaFoto() As String
            Get
                Try 
                    Return CType(Me(Me.tableEspecificacion.RutaFotoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RutaFoto' de la tabla 'Especificacion' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEspecificacion.RutaFotoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEspecificacion.TotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Total' de la tabla 'Especificacion' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEspecificacion.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCantidadNull() As Boolean
            Return Me.IsNull(Me.tableEspecificacion.CantidadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCantidadNull()
            Me(Me.tableEspecificacion.CantidadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReferenciaNull() As Boolean
            Return Me.IsNull(Me.tableEspecificacion.ReferenciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReferenciaNull()
            Me(Me.tableEspecificacion.ReferenciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEspecificacionNull() As Boolean
            Return Me.IsNull(Me.tableEspecificacion.EspecificacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEspecificacionNull()
            Me(Me.tableEspecificacion.EspecificacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRutaFotoNull() As Boolean
            Return Me.IsNull(Me.tableEspecificacion.RutaFotoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRutaFotoNull()
            Me(Me.tableEspecificacion.RutaFotoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tableEspecificacion.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tableEspecificacion.TotalColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Tabla_ResultadosRow
        Inherits Global.System.Data.DataRow
        
        Private tableTabla_Resultados As Tabla_ResultadosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTabla_Resultados = CType(Me.Table,Tabla_ResultadosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Indice() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.IndiceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Indice' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.IndiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Zona() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.ZonaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Zona' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.ZonaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nombre_Local() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Nombre_LocalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Nombre_Local' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Nombre_LocalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Imprimir_Impulsion() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Imprimir_ImpulsionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Imprimir_Impulsion' de la tabla 'Tabla_Resultados' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Imprimir_ImpulsionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Imprimir_Retorno() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Imprimir_RetornoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Imprimir_Retorno' de la tabla 'Tabla_Resultados' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Imprimir_RetornoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compuerta_Activada() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Compuerta_ActivadaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Compuerta_Activada' de la tabla 'Tabla_Resultados' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Compuerta_ActivadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compuerta_R_Activada() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Compuerta_R_ActivadaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Compuerta_R_Activada' de la tabla 'Tabla_Resultados' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Compuerta_R_ActivadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Q() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.QColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Q' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.QColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Renovaciones() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.RenovacionesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Renovaciones' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.RenovacionesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delta_T() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Delta_TColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Delta_T' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Delta_TColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Potencia() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.PotenciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Potencia' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.PotenciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Potencia_m2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Potencia_m2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Potencia_m2' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Potencia_m2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property N_Dif() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.N_DifColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'N_Dif' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.N_DifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Profundidad() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.ProfundidadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Profundidad' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.ProfundidadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ancho() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.AnchoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ancho' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.AnchoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Altura() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.AlturaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Altura' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.AlturaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Altura_Dif() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Altura_DifColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Altura_Dif' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Altura_DifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.A1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'A1' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.A1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.A2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'A2' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.A2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property B1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.B1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'B1' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.B1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property B2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.B2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'B2' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.B2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ruta_Geometria() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ruta_GeometriaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ruta_Geometria' de la tabla 'Tabla_Resultados' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ruta_GeometriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ruta_Foto() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ruta_FotoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ruta_Foto' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ruta_FotoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ruta_Plano() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ruta_PlanoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ruta_Plano' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ruta_PlanoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Referencia() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.ReferenciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Referencia' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.ReferenciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Especificacion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.EspecificacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Especificacion' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.EspecificacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Q_Dif() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Q_DifColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Q_Dif' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Q_DifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ak() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.AkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ak' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.AkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vk() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.VkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Vk' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.VkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vmax() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.VmaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Vmax' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.VmaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vres() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.VresColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Vres' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.VresColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Delta_T_Max() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Delta_T_MaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Delta_T_Max' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Delta_T_MaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dP0() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.dP0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'dP0' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.dP0Column) = value
            End Set
        End Property
        
    End Class
    
End Class
