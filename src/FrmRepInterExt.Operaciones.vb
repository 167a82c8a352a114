' Lists the operations of one customer in a grid. Double-clicking a customer row empties the
' operations and report grids, stores the chosen id in the shared IdCte field and the id text box,
' and then calls LlenaOperaciones. LlenaOperaciones builds a query from the person-type combo box.
' The query joins operations from five operation tables, through CUENTA, to CLIENTE. When Origen
' is "CLIENTES" it also applies the date range from the two pickers. It then binds the first
' result table and sets up the columns, and any exception is shown in a message box.
Option Strict Off
Option Explicit On

Imports System.Drawing.Color
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports DevExpress

Partial Public Class FrmRepInterExt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IdCliente is concatenated straight into the WHERE clause. Origen only matters when it equals
    ''' "CLIENTES": that value adds the date range, and any other value lists the customer's
    ''' operations for all dates.
    ''' </summary>
    Private Sub LlenaOperaciones(ByVal IdCliente As Integer, ByVal Origen As String)
        Dim DTS As New DataSet
        Dim OBJ As New clsComplejo
        Dim strSQL As String

        Try
            ' When no person type is selected, the method returns before any query runs, so the
            ' grid keeps whatever the caller left in it.
            If CboTipoPersona.SelectedIndex = -1 Then
                MessageBox.Show("Seleccione tipo de persona", "Zenlerio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CboTipoPersona.Focus()
                Exit Sub
            End If

            ' Individuals and companies share one query. It differs from the trust query below
            ' only in the idTipoPersona filter.
            If CboTipoPersona.Text = "PERSONA FISICA" Or CboTipoPersona.Text = "PERSONA MORAL" Then
                ' UNION removes duplicates across the five tables, so identical rows appear once,
                ' such as same account, instrument, type, amount, currency, reference and date.
                ' The outer select adds the customer columns and a constant empty FECHAACTA column
                ' to each operation.
                strSQL = "SELECT CL.IDCLIENTE,CL.NOMBREORAZONS,CL.APATERNO,CL.AMATERNO,CL.CURP,CL.RFC,CL.NOMBREORAZONS,CL.NIC,'' FECHAACTA, IDCUENTA,CUENTA,IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, MONTO, IDMONEDA,FECHA,NUMEROREFERENCIA FROM (SELECT IDCLIENTE,CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA,IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, MERCADODECAPITALES.MONTO, MERCADODECAPITALES.IDMONEDA,NUMEROREFERENCIA ,FECHA " & _
                          "FROM MERCADODECAPITALES INNER JOIN CUENTA ON MERCADODECAPITALES.IDCUENTA = CUENTA.IDCUENTA  " & _
                          " UNION SELECT IDCLIENTE,CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA, IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, BANCAINTERNACIONAL.MONTO, BANCAINTERNACIONAL.IDMONEDA, NUMEROREFERENCIA ,FECHA " & _
                          " FROM BANCAINTERNACIONAL " & _
                          " INNER JOIN CUENTA ON BANCAINTERNACIONAL.IDCUENTA = CUENTA.IDCUENTA" & _
                          " UNION SELECT IDCLIENTE,CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA, IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, CREDITO.MONTO, CREDITO.IDMONEDA, NUMEROREFERENCIA ,FECHA " & _
                          " FROM CREDITO " & _
                          " INNER JOIN CUENTA ON CREDITO.IDCUENTA = CUENTA.IDCUENTA" & _
                          " UNION SELECT IDCLIENTE, CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA, IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, " & _
                          " DIVISAS.MONTO, DIVISAS.IDMONEDA, NUMEROREFERENCIA ,FECHA FROM DIVISAS " & _
                          " INNER JOIN CUENTA ON DIVISAS.IDCUENTA = CUENTA.IDCUENTA  " & _
                          " UNION SELECT IDCLIENTE, CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA,IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, BANCATRADICIONAL.MONTO, BANCATRADICIONAL.IDMONEDA, NUMEROREFERENCIA ,FECHA " & _
                          " FROM BANCATRADICIONAL " & _
                          " INNER JOIN CUENTA ON BANCATRADICIONAL.IDCUENTA = CUENTA.IDCUENTA) TR" & _
                          " INNER JOIN CLIENTE CL ON CL.IDCLIENTE = TR.IDCLIENTE" & _
                          " WHERE CL.IDCLIENTE = " & IdCliente & " "

                ' SQL Server style 103 reads the string as day/month/year. The .Date values are
                ' midnight, so for 01/03 to 31/03 an operation stamped 31/03 14:00 falls after the
                ' upper bound and is not returned.
                If Origen = "CLIENTES" Then strSQL = strSQL & " And TR.FECHA BETWEEN  CONVERT(DATETIME,'" & OBJ.ObtenFecha(DTOperFeInicio.Value.Date, "DD/MM/YYYY") & "', 103) AND  CONVERT(DATETIME,'" & OBJ.ObtenFecha(DTOperFeFin.Value.Date, "DD/MM/YYYY") & "', 103) "

            End If

            ' This branch filters on idTipoPersona = 7 and on IdCliente, so only the trust
            ' customer that was double-clicked has its operations listed.
            If CboTipoPersona.Text = "FIDEICOMISO" Then
                strSQL = "SELECT CL.IDCLIENTE,CL.NOMBREORAZONS,CL.APATERNO,CL.AMATERNO,CL.CURP,CL.RFC,CL.NOMBREORAZONS,CL.NIC,'' FECHAACTA, IDCUENTA,CUENTA,IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, MONTO,IDMONEDA,FECHA,NUMEROREFERENCIA FROM (SELECT IDCLIENTE,CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA,IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, MERCADODECAPITALES.MONTO, " & _
                         " MERCADODECAPITALES.IDMONEDA,NUMEROREFERENCIA ,FECHA FROM MERCADODECAPITALES" & _
                         " INNER JOIN CUENTA ON MERCADODECAPITALES.IDCUENTA = CUENTA.IDCUENTA " & _
                         " UNION SELECT IDCLIENTE,CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA, IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, BANCAINTERNACIONAL.MONTO, BANCAINTERNACIONAL.IDMONEDA, NUMEROREFERENCIA ,FECHA FROM BANCAINTERNACIONAL " & _
                         " INNER JOIN CUENTA ON BANCAINTERNACIONAL.IDCUENTA = CUENTA.IDCUENTA UNION SELECT IDCLIENTE,CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA, IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, CREDITO.MONTO, CREDITO.IDMONEDA, NUMEROREFERENCIA ,FECHA FROM CREDITO " & _
                         " INNER JOIN CUENTA ON CREDITO.IDCUENTA = CUENTA.IDCUENTA UNION SELECT IDCLIENTE, CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA, IDINSTRUMENTOMONETARIO, IDTIPOOPERACION, DIVISAS.MONTO, DIVISAS.IDMONEDA, NUMEROREFERENCIA ,FECHA FROM DIVISAS " & _
                         " INNER JOIN CUENTA ON DIVISAS.IDCUENTA = CUENTA.IDCUENTA " & _
                         " UNION SELECT IDCLIENTE, CUENTA.IDCUENTA,CUENTA.NOCUENTA CUENTA,IDINSTRUMENTOMONETARIO, IDTIPOOPERACION," & _
                         " BANCATRADICIONAL.MONTO, BANCATRADICIONAL.IDMONEDA, NUMEROREFERENCIA ,FECHA FROM BANCATRADICIONAL " & _
                         " INNER JOIN CUENTA ON BANCATRADICIONAL.IDCUENTA = CUENTA.IDCUENTA) TR" & _
                         " INNER JOIN CLIENTE CL ON CL.IDCLIENTE = TR.IDCLIENTE" & _
                         " WHERE CL.idTipoPersona = 7 AND CL.IDCLIENTE = " & IdCliente & " "

                ' This is the same optional date range as the individual and company branch.
                If Origen = "CLIENTES" Then strSQL = strSQL & " And TR.FECHA BETWEEN  CONVERT(DATETIME,'" & OBJ.ObtenFecha(DTOperFeInicio.Value.Date, "DD/MM/YYYY") & "', 103) AND  CONVERT(DATETIME,'" & OBJ.ObtenFecha(DTOperFeFin.Value.Date, "DD/MM/YYYY") & "', 103) "

            End If

            ' Only the first table of the returned DataSet is used from here on.
            DTS = OBJ.fdtDataSet(strSQL)

            ' An empty result still gets bound. The table keeps its columns with zero rows, so the
            ' column setup below still finds every name.
            If DTS.Tables(0).Rows.Count = 0 Then
                MsgBox("No existen Operaciones para el cliente y rango de fechas seleccionado", MsgBoxStyle.Exclamation, "Operaciones Cliente")
            End If

            ' Binding creates the grid columns from the DataTable column names. Every name used
            ' below must match a SELECT alias, or the indexer throws and the Catch reports it.
            DGVOperaciones.DataSource = DTS.Tables(0)

            DGVOperaciones.Columns("IDCLIENTE").Visible = False
            DGVOperaciones.Columns("NOMBREORAZONS").Visible = False
            DGVOperaciones.Columns("APATERNO").Visible = False
            DGVOperaciones.Columns("AMATERNO").Visible = False
            DGVOperaciones.Columns("CURP").Visible = False
            DGVOperaciones.Columns("RFC").Visible = False
            DGVOperaciones.Columns("NOMBREORAZONS").Visible = False
            DGVOperaciones.Columns("NIC").Visible = False
            DGVOperaciones.Columns("FECHAACTA").Visible = False
            DGVOperaciones.Columns("IDCUENTA").Visible = False
            DGVOperaciones.Columns("IDINSTRUMENTOMONETARIO").Visible = False
            DGVOperaciones.Columns("IDMONEDA").Visible = False
            ' CUENTA, MONTO, FECHA and NUMEROREFERENCIA are given widths to stay readable. Hidden
            ' columns are still in the bound table and in each row's cells.
            DGVOperaciones.Columns("FECHA").Visible = True
            DGVOperaciones.Columns("FECHA").Width = 70
            DGVOperaciones.Columns("IDTIPOOPERACION").Visible = False
            DGVOperaciones.Columns("CUENTA").Width = 60
            DGVOperaciones.Columns("MONTO").Width = 60
            DGVOperaciones.Columns("NUMEROREFERENCIA").HeaderText = "No.REF."
            DGVOperaciones.Columns("NUMEROREFERENCIA").Width = 80

        Catch ex As Exception
            ' If the failure comes after binding, for example from an unknown column name, the
            ' grid stays bound with the layout applied up to that point.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Operaciones Cliente")
        Finally

        End Try


    End Sub

    Private Sub DGVClientes_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVClientes.CellDoubleClick
        Try

            ' PrimeraColumna is called on the operations grid while it still holds the previous
            ' customer's data.
            PrimeraColumna(DGVOperaciones)
            ' Clone copies only the schema, so the grid keeps its columns but shows no rows. On
            ' the first double-click the source is Nothing, so ?. yields Nothing and the grid is
            ' simply unbound.
            DGVOperaciones.DataSource = CType(DGVOperaciones.DataSource, DataTable)?.Clone()
            ' Clearing the report grid here means rows gathered for the previous customer do not
            ' remain.
            DGVDatosReporte.Rows.Clear()

            ' The id comes from CurrentRow rather than e.RowIndex, so a double-click on a header
            ' cell still reads the selected row. Under Option Strict Off the cell value is
            ' converted late, and a DBNull id throws into the Catch.
            IdCte = DGVClientes.Rows(DGVClientes.CurrentRow.Index).Cells("IDCLIENTE").Value
            TxtIdCliente.Text = IdCte.ToString

            ' Passing "CLIENTES" turns on the date range filter inside LlenaOperaciones.
            Call LlenaOperaciones(IdCte, "CLIENTES")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Operaciones Cliente")
        Finally

        End Try

    End Sub


End Class
