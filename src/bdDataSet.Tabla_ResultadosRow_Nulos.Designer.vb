Partial Public Class bdDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Tabla_ResultadosRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lw2_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lw2_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lw2_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lw2_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lp0_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lp0_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lp0_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lp0_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lp1_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lp1_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lp1_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lp1_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lp2_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTabla_Resultados.Lp2_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Lp2_R' de la tabla 'Tabla_Resultados' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabla_Resultados.Lp2_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIndiceNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.IndiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIndiceNull()
            Me(Me.tableTabla_Resultados.IndiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZonaNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.ZonaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZonaNull()
            Me(Me.tableTabla_Resultados.ZonaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNombre_LocalNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Nombre_LocalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNombre_LocalNull()
            Me(Me.tableTabla_Resultados.Nombre_LocalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImprimir_ImpulsionNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Imprimir_ImpulsionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImprimir_ImpulsionNull()
            Me(Me.tableTabla_Resultados.Imprimir_ImpulsionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImprimir_RetornoNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Imprimir_RetornoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImprimir_RetornoNull()
            Me(Me.tableTabla_Resultados.Imprimir_RetornoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompuerta_ActivadaNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Compuerta_ActivadaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompuerta_ActivadaNull()
            Me(Me.tableTabla_Resultados.Compuerta_ActivadaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompuerta_R_ActivadaNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Compuerta_R_ActivadaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompuerta_R_ActivadaNull()
            Me(Me.tableTabla_Resultados.Compuerta_R_ActivadaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.QColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQNull()
            Me(Me.tableTabla_Resultados.QColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRenovacionesNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.RenovacionesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRenovacionesNull()
            Me(Me.tableTabla_Resultados.RenovacionesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDelta_TNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Delta_TColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDelta_TNull()
            Me(Me.tableTabla_Resultados.Delta_TColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPotenciaNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.PotenciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPotenciaNull()
            Me(Me.tableTabla_Resultados.PotenciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPotencia_m2Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Potencia_m2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPotencia_m2Null()
            Me(Me.tableTabla_Resultados.Potencia_m2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsN_DifNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.N_DifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetN_DifNull()
            Me(Me.tableTabla_Resultados.N_DifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfundidadNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.ProfundidadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfundidadNull()
            Me(Me.tableTabla_Resultados.ProfundidadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnchoNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.AnchoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnchoNull()
            Me(Me.tableTabla_Resultados.AnchoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAlturaNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.AlturaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAlturaNull()
            Me(Me.tableTabla_Resultados.AlturaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAltura_DifNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Altura_DifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAltura_DifNull()
            Me(Me.tableTabla_Resultados.Altura_DifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA1Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.A1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA1Null()
            Me(Me.tableTabla_Resultados.A1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA2Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.A2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA2Null()
            Me(Me.tableTabla_Resultados.A2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsB1Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.B1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetB1Null()
            Me(Me.tableTabla_Resultados.B1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsB2Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.B2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetB2Null()
            Me(Me.tableTabla_Resultados.B2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRuta_GeometriaNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Ruta_GeometriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRuta_GeometriaNull()
            Me(Me.tableTabla_Resultados.Ruta_GeometriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRuta_FotoNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Ruta_FotoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRuta_FotoNull()
            Me(Me.tableTabla_Resultados.Ruta_FotoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRuta_PlanoNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Ruta_PlanoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRuta_PlanoNull()
            Me(Me.tableTabla_Resultados.Ruta_PlanoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReferenciaNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.ReferenciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReferenciaNull()
            Me(Me.tableTabla_Resultados.ReferenciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEspecificacionNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.EspecificacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEspecificacionNull()
            Me(Me.tableTabla_Resultados.EspecificacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQ_DifNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Q_DifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQ_DifNull()
            Me(Me.tableTabla_Resultados.Q_DifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAkNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.AkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAkNull()
            Me(Me.tableTabla_Resultados.AkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVkNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.VkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVkNull()
            Me(Me.tableTabla_Resultados.VkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVmaxNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.VmaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVmaxNull()
            Me(Me.tableTabla_Resultados.VmaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVresNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.VresColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVresNull()
            Me(Me.tableTabla_Resultados.VresColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDelta_T_MaxNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Delta_T_MaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDelta_T_MaxNull()
            Me(Me.tableTabla_Resultados.Delta_T_MaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdP0Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.dP0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdP0Null()
            Me(Me.tableTabla_Resultados.dP0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdP1Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.dP1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdP1Null()
            Me(Me.tableTabla_Resultados.dP1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdP2Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.dP2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdP2Null()
            Me(Me.tableTabla_Resultados.dP2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw0Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw0Null()
            Me(Me.tableTabla_Resultados.Lw0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw1Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw1Null()
            Me(Me.tableTabla_Resultados.Lw1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw2Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw2Null()
            Me(Me.tableTabla_Resultados.Lw2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLp0Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lp0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLp0Null()
            Me(Me.tableTabla_Resultados.Lp0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLp1Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lp1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLp1Null()
            Me(Me.tableTabla_Resultados.Lp1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLp2Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lp2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLp2Null()
            Me(Me.tableTabla_Resultados.Lp2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw63Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw63Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw63Null()
            Me(Me.tableTabla_Resultados.Lw63Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw125Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw125Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw125Null()
            Me(Me.tableTabla_Resultados.Lw125Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw250Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw250Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw250Null()
            Me(Me.tableTabla_Resultados.Lw250Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw500Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw500Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw500Null()
            Me(Me.tableTabla_Resultados.Lw500Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw1KNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw1KColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw1KNull()
            Me(Me.tableTabla_Resultados.Lw1KColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw2KNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw2KColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw2KNull()
            Me(Me.tableTabla_Resultados.Lw2KColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw4KNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw4KColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw4KNull()
            Me(Me.tableTabla_Resultados.Lw4KColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLw8KNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Lw8KColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLw8KNull()
            Me(Me.tableTabla_Resultados.Lw8KColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNRMINNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.NRMINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNRMINNull()
            Me(Me.tableTabla_Resultados.NRMINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFact_InduccionNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Fact_InduccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFact_InduccionNull()
            Me(Me.tableTabla_Resultados.Fact_InduccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAbs_AcusticaNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Abs_AcusticaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAbs_AcusticaNull()
            Me(Me.tableTabla_Resultados.Abs_AcusticaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTitulo_CurvasNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Titulo_CurvasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTitulo_CurvasNull()
            Me(Me.tableTabla_Resultados.Titulo_CurvasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRuta_Vena_PlantaNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Ruta_Vena_PlantaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRuta_Vena_PlantaNull()
            Me(Me.tableTabla_Resultados.Ruta_Vena_PlantaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRuta_Vena_SeccionNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Ruta_Vena_SeccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRuta_Vena_SeccionNull()
            Me(Me.tableTabla_Resultados.Ruta_Vena_SeccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRuta_Vena_Planta_ExtendedNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Ruta_Vena_Planta_ExtendedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRuta_Vena_Planta_ExtendedNull()
            Me(Me.tableTabla_Resultados.Ruta_Vena_Planta_ExtendedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRuta_Vena_Seccion_ExtendedNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Ruta_Vena_Seccion_ExtendedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRuta_Vena_Seccion_ExtendedNull()
            Me(Me.tableTabla_Resultados.Ruta_Vena_Seccion_ExtendedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValor_Iso1Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Valor_Iso1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValor_Iso1Null()
            Me(Me.tableTabla_Resultados.Valor_Iso1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValor_Iso2Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Valor_Iso2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValor_Iso2Null()
            Me(Me.tableTabla_Resultados.Valor_Iso2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValor_Iso3Null() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Valor_Iso3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValor_Iso3Null()
            Me(Me.tableTabla_Resultados.Valor_Iso3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRuta_EspectroNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Ruta_EspectroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRuta_EspectroNull()
            Me(Me.tableTabla_Resultados.Ruta_EspectroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParametroCalculoNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.ParametroCalculoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParametroCalculoNull()
            Me(Me.tableTabla_Resultados.ParametroCalculoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQ_RNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.Q_RColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQ_RNull()
            Me(Me.tableTabla_Resultados.Q_RColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsN_Dif_RNull() As Boolean
            Return Me.IsNull(Me.tableTabla_Resultados.N_Dif_RColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetN_Dif_RNull()
            Me(Me.tableTabla_Resultados.N_Dif_RColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
