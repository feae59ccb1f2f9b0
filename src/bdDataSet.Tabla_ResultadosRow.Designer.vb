Option Strict Off
Option Explicit On

Partial Public Class bdDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Tabla_ResultadosRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dP1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.dP1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'dP1' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.dP1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dP2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.dP2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'dP2' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.dP2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw0() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw0' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw1' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw2' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lp0() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lp0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lp0' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lp0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lp1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lp1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lp1' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lp1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lp2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lp2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lp2' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lp2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw63() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw63Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw63' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw63Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw125() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw125Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw125' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw125Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw250() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw250Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw250' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw250Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw500() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw500Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw500' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw500Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw1K() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw1KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw1K' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw1KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw2K() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw2KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw2K' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw2KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw4K() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw4KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw4K' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw4KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw8K() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw8KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw8K' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw8KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NRMIN() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.NRMINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NRMIN' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.NRMINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fact_Induccion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Fact_InduccionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Fact_Induccion' de la tabla 'Tabla_Resultados' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Fact_InduccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Abs_Acustica() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Abs_AcusticaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Abs_Acustica' de la tabla 'Tabla_Resultados' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Abs_AcusticaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Titulo_Curvas() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Titulo_CurvasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Titulo_Curvas' de la tabla 'Tabla_Resultados' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Titulo_CurvasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ruta_Vena_Planta() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ruta_Vena_PlantaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ruta_Vena_Planta' de la tabla 'Tabla_Resultados' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ruta_Vena_PlantaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ruta_Vena_Seccion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ruta_Vena_SeccionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ruta_Vena_Seccion' de la tabla 'Tabla_Resultados' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ruta_Vena_SeccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ruta_Vena_Planta_Extended() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ruta_Vena_Planta_ExtendedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ruta_Vena_Planta_Extended' de la tabla 'Tabla_Resultado"& _ 
                            "s' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ruta_Vena_Planta_ExtendedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ruta_Vena_Seccion_Extended() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ruta_Vena_Seccion_ExtendedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ruta_Vena_Seccion_Extended' de la tabla 'Tabla_Resultad"& _ 
                            "os' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ruta_Vena_Seccion_ExtendedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Valor_Iso1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Valor_Iso1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Valor_Iso1' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Valor_Iso1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Valor_Iso2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Valor_Iso2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Valor_Iso2' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Valor_Iso2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Valor_Iso3() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Valor_Iso3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Valor_Iso3' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Valor_Iso3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ruta_Espectro() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ruta_EspectroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ruta_Espectro' de la tabla 'Tabla_Resultados' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ruta_EspectroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParametroCalculo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.ParametroCalculoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ParametroCalculo' de la tabla 'Tabla_Resultados' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.ParametroCalculoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Q_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Q_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Q_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Q_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property N_Dif_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.N_Dif_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'N_Dif_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.N_Dif_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Altura_Dif_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Altura_Dif_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Altura_Dif_R' de la tabla 'Tabla_Resultados' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Altura_Dif_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ruta_Foto_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ruta_Foto_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ruta_Foto_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ruta_Foto_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Referencia_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Referencia_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Referencia_R' de la tabla 'Tabla_Resultados' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Referencia_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Especificacion_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Especificacion_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Especificacion_R' de la tabla 'Tabla_Resultados' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Especificacion_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Q_Dif_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Q_Dif_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Q_Dif_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Q_Dif_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ak_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Ak_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Ak_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Ak_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vk_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Vk_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Vk_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Vk_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dP0_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.dP0_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'dP0_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.dP0_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dP1_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.dP1_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'dP1_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.dP1_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dP2_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.dP2_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'dP2_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.dP2_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw0_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw0_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw0_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw0_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw1_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw1_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw1_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw1_RColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
