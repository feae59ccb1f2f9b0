Namespace bdDataSetTableAdapters

    ''' <summary>
    ''' Shared part of the report TableAdapters: each Fill reads its table from the database named by
    ''' My.Settings.bdConnectionString on a connection of its own.
    ''' </summary>
    Public MustInherit Class TablaInformeTableAdapter
        ''' <summary>
        ''' When true, which is the default, Llenar empties the table before reading, so a repeated
        ''' Fill replaces its rows instead of appending to them.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>
        ''' Sends the query unchanged on a new connection and returns the number of rows that Fill
        ''' added to the table.
        ''' </summary>
        Protected Function Llenar(consulta As String, tabla As DataTable) As Integer
            If ClearBeforeFill Then tabla.Clear()
            ' The connection is never opened here, because a DataAdapter's Fill opens a closed
            ' connection itself and closes it again after reading.
            Return New OleDb.OleDbDataAdapter(consulta, New OleDb.OleDbConnection(My.Settings.bdConnectionString)).Fill(tabla)
        End Function
    End Class

    Public Class ProyectoTableAdapter
        Inherits TablaInformeTableAdapter

        Public Function Fill(dataTable As bdDataSet.ProyectoDataTable) As Integer
            ' No ORDER BY is given, so the Orden column is read as data and the rows come in
            ' whatever order the database returns them.
            Return Llenar("SELECT Zona, NombreLocal, Modo, Caudal, Cantidad, Referencia, dP, LwA, Orden FROM Proyecto", dataTable)
        End Function
    End Class

    Public Class Tabla_ResultadosTableAdapter
        Inherits TablaInformeTableAdapter

        Public Function Fill(dataTable As bdDataSet.Tabla_ResultadosDataTable) As Integer
            ' Unlike the other adapters, SELECT * reads whichever columns the database table has.
            Return Llenar("SELECT * FROM Tabla_Resultados", dataTable)
        End Function
    End Class

    Public Class EspecificacionTableAdapter
        Inherits TablaInformeTableAdapter

        Public Function Fill(dataTable As bdDataSet.EspecificacionDataTable) As Integer
            Return Llenar("SELECT Cantidad, Referencia, Especificacion, RutaFoto, Total FROM Especificacion", dataTable)
        End Function
    End Class

    Public Class ResultadosTableAdapter
        Inherits TablaInformeTableAdapter

        Public Function Fill(dataTable As bdDataSet.ResultadosDataTable) As Integer
            Return Llenar("SELECT dP, Lw, Lp FROM Resultados", dataTable)
        End Function
    End Class

End Namespace
