''' <summary>
''' On load, the form reads a month threshold for each risk level, runs two SQL queries that label
''' rows as VENCIDO or POR VENCER, and binds each non-empty result to a grid. The first grid lists
''' client documents by their FECHA_VIGENCIA. The second lists clients by fecha_prorroga plus a
''' cycle of 36, 18 or 12 months, depending on the risk level. Both grids enable FetchStyle on their
''' first column, so the FetchCellStyle handlers color the status cells red or yellow.
''' Double-clicking the first grid finds the client id by name, stores it in clsVaribles.IDCliente,
''' and opens FrmDocChk as a modal dialog.
''' </summary>
Public Class FrmAlarmas

    Private Sub FrmAlarmas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsc As New clsComplejo
        Dim rsClase_riesgo As New clsComplejo
        Dim cad_sql As String

        Dim meses_bajo, meses_medio, meses_Alto As Object
        ' BuscaValores is given a column, a table and a WHERE clause. Here it reads the BAJO row's
        ' mesesverificacion from verifriesgo.
        meses_bajo = rsClase_riesgo.BuscaValores("mesesverificacion", "verifriesgo", "Riesgo = 'BAJO'")
        ' A missing setting becomes 0. The threshold is then the due month itself, and POR VENCER
        ' looks for 1.
        If IsDBNull(meses_bajo) Then
            meses_bajo = 0
        End If
        rsClase_riesgo = New clsComplejo()
        meses_medio = rsClase_riesgo.BuscaValores("mesesverificacion", "verifriesgo", "Riesgo = 'MEDIO'")
        If IsDBNull(meses_medio) Then
            meses_medio = 0
        End If
        ' The MEDIO and ALTO lookups share the instance created just before the MEDIO read.
        meses_Alto = rsClase_riesgo.BuscaValores("mesesverificacion", "verifriesgo", "Riesgo = 'ALTO'")
        If IsDBNull(meses_Alto) Then
            meses_Alto = 0
        End If
        ' DATEDIFF(MONTH, today, date) counts calendar-month boundaries. A validity date in the
        ' current month or earlier gives 0 or less (VENCIDO), and a date in the next calendar
        ' month gives 1 (POR VENCER).
        cad_sql = "SELECT  'VENCIDO' AS ESTATUS,"
        cad_sql = cad_sql & " A.CLIENTENOM AS 'NOMBRE CLIENTE',D.NOMBRE AS DOCUMENTO,C.RIESGO AS RIESGO "
        cad_sql = cad_sql & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,DOCTOSCHECKLIST D"
        cad_sql = cad_sql & " WHERE(A.idcliente = B.idcliente)"
        cad_sql = cad_sql & " AND A.idcliente = C.idcliente"
        cad_sql = cad_sql & " AND B.FECHA_VIGENCIA IS NOT NULL"
        cad_sql = cad_sql & " AND D.ID_DoctoCheckList = B.Id_DoctoCheckList"
        cad_sql = cad_sql & " AND DATEDIFF(MONTH,GETDATE(),FECHA_VIGENCIA) <= 0"
        cad_sql = cad_sql & "UNION "
        cad_sql = cad_sql & " SELECT 'POR VENCER' AS ESTATUS,"
        cad_sql = cad_sql & " A.CLIENTENOM AS 'NOMBRE CLIENTE',D.NOMBRE AS DOCUMENTO,C.RIESGO AS RIESGO "
        cad_sql = cad_sql & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C,DOCTOSCHECKLIST D"
        cad_sql = cad_sql & " WHERE(A.idcliente = B.idcliente)"
        cad_sql = cad_sql & " AND A.idcliente = C.idcliente"
        cad_sql = cad_sql & " AND B.FECHA_VIGENCIA IS NOT NULL"
        cad_sql = cad_sql & " AND D.ID_DoctoCheckList = B.Id_DoctoCheckList"
        cad_sql = cad_sql & " AND DATEDIFF(MONTH,GETDATE(),FECHA_VIGENCIA) = 1"

        ' fdtDataSetTabla fills clsc.ds with a table named "Tabla", the name used in the binding
        ' below.
        clsc.fdtDataSetTabla(cad_sql)
        ' If the query returns no rows, the grid is neither bound nor made visible here.
        If (clsc.ds.Tables(0).Rows.Count() = 0) Then
        Else
            Me.C1TrueDBGrid1.SetDataBinding(clsc.ds, "Tabla")
            ' Column 0 is ESTATUS. With FetchStyle set, the grid raises FetchCellStyle for that
            ' column's cells, and those handlers apply the colors.
            Me.C1TrueDBGrid1.Splits(0).DisplayColumns(0).FetchStyle = True
            Me.C1TrueDBGrid1.Visible = True
        End If


        ' A fresh instance gives the second query its own dataset. The one bound to the first grid
        ' stays in place.
        clsc = New clsComplejo()
        ' Example for BAJO with meses_bajo = 2: the due month is fecha_prorroga + 36. A row is
        ' VENCIDO when that month is 2 or fewer months away, and POR VENCER when it is exactly 3
        ' away.
        cad_sql = "SELECT  distinct 'VENCIDO' AS ESTATUS,"
        cad_sql = cad_sql & " A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO "
        cad_sql = cad_sql & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C "
        cad_sql = cad_sql & " WHERE(A.idcliente = B.idcliente)"
        cad_sql = cad_sql & " AND A.idcliente = C.idcliente"
        cad_sql = cad_sql & " AND B.fecha_prorroga IS NOT NULL"
        cad_sql = cad_sql & " AND C.RIESGO = 'BAJO RIESGO'"
        ' The threshold is concatenated as text, so its value becomes a literal number inside the
        ' SQL.
        cad_sql = cad_sql & " AND DATEDIFF(MONTH,GETDATE(),dateadd(month,36,fecha_prorroga)) <= " & meses_bajo
        cad_sql = cad_sql & "UNION "
        cad_sql = cad_sql & "SELECT  distinct 'POR VENCER' AS ESTATUS,"
        cad_sql = cad_sql & " A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO "
        cad_sql = cad_sql & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C "
        cad_sql = cad_sql & " WHERE(A.idcliente = B.idcliente)"
        cad_sql = cad_sql & " AND A.idcliente = C.idcliente"
        cad_sql = cad_sql & " AND B.fecha_prorroga IS NOT NULL"
        cad_sql = cad_sql & " AND C.RIESGO = 'BAJO RIESGO'"
        ' POR VENCER is the month just above the overdue threshold. meses_bajo is an Object, so
        ' this addition is late-bound.
        cad_sql = cad_sql & " AND DATEDIFF(MONTH,GETDATE(),dateadd(month,36,fecha_prorroga)) = " & (meses_bajo + 1)
        cad_sql = cad_sql & " UNION "

        ' These branches omit DISTINCT, but UNION without ALL still removes duplicate rows across
        ' the whole combined result.
        cad_sql = cad_sql & "SELECT  'VENCIDO' AS ESTATUS,"
        cad_sql = cad_sql & " A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO "
        cad_sql = cad_sql & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C"
        cad_sql = cad_sql & " WHERE(A.idcliente = B.idcliente)"
        cad_sql = cad_sql & " AND A.idcliente = C.idcliente"
        cad_sql = cad_sql & " AND B.fecha_prorroga IS NOT NULL"
        cad_sql = cad_sql & " AND C.RIESGO = 'MEDIO RIESGO'"
        ' MEDIO RIESGO clients use an 18-month cycle from fecha_prorroga, compared against
        ' meses_medio.
        cad_sql = cad_sql & " AND DATEDIFF(MONTH,GETDATE(),dateadd(month,18,fecha_prorroga)) <= " & meses_medio
        cad_sql = cad_sql & " UNION "
        cad_sql = cad_sql & "SELECT  'POR VENCER' AS ESTATUS,"
        cad_sql = cad_sql & " A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO "
        cad_sql = cad_sql & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C"
        cad_sql = cad_sql & " WHERE(A.idcliente = B.idcliente)"
        cad_sql = cad_sql & " AND A.idcliente = C.idcliente"
        cad_sql = cad_sql & " AND B.fecha_prorroga IS NOT NULL"
        cad_sql = cad_sql & " AND C.RIESGO = 'MEDIO RIESGO'"
        cad_sql = cad_sql & " AND DATEDIFF(MONTH,GETDATE(),dateadd(month,18,fecha_prorroga)) = " & (meses_medio + 1)

        cad_sql = cad_sql & " UNION "
        cad_sql = cad_sql & "SELECT  'VENCIDO' AS ESTATUS,"
        cad_sql = cad_sql & " A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO "
        cad_sql = cad_sql & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C"
        cad_sql = cad_sql & " WHERE(A.idcliente = B.idcliente)"
        cad_sql = cad_sql & " AND A.idcliente = C.idcliente"
        cad_sql = cad_sql & " AND B.fecha_prorroga IS NOT NULL"
        cad_sql = cad_sql & " AND C.RIESGO = 'ALTO RIESGO'"
        ' ALTO RIESGO clients use a 12-month cycle, compared against meses_Alto.
        cad_sql = cad_sql & " AND DATEDIFF(MONTH,GETDATE(),dateadd(month,12,fecha_prorroga)) <= " & meses_Alto
        cad_sql = cad_sql & " UNION "
        cad_sql = cad_sql & "SELECT  'POR VENCER' AS ESTATUS,"
        cad_sql = cad_sql & " A.CLIENTENOM AS 'NOMBRE CLIENTE',C.RIESGO AS RIESGO "
        cad_sql = cad_sql & " FROM CLIENTE A,KYC_CHECKLIST B,KYC_MODELORIESGO C"
        cad_sql = cad_sql & " WHERE(A.idcliente = B.idcliente)"
        cad_sql = cad_sql & " AND A.idcliente = C.idcliente"
        cad_sql = cad_sql & " AND B.fecha_prorroga IS NOT NULL"
        cad_sql = cad_sql & " AND C.RIESGO = 'ALTO RIESGO'"
        cad_sql = cad_sql & " AND DATEDIFF(MONTH,GETDATE(),dateadd(month,12,fecha_prorroga)) = " & (meses_Alto + 1)

        clsc.fdtDataSetTabla(cad_sql)
        If (clsc.ds.Tables(0).Rows.Count() = 0) Then
        Else
            ' This binds the same way as the first grid, so grid2_FetchCellStyle colors the
            ' ESTATUS cells.
            Me.Grid2.SetDataBinding(clsc.ds, "Tabla")
            Me.Grid2.Splits(0).DisplayColumns(0).FetchStyle = True
            Me.Grid2.Visible = True
        End If
    End Sub

    Private Sub C1TrueDBGrid2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The double-clicked row supplies the client whose documents FrmDocChk shows.
    ''' </summary>
    Private Sub C1TrueDBGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.DoubleClick
        Dim frm As New FrmDocChk
        Dim rstId_Cliente As Object
        Dim rsBuscaCliente As New clsComplejo

        ' Column 1 is NOMBRE CLIENTE. Single quotes are doubled so names with apostrophes still
        ' form a valid SQL string.
        rstId_Cliente = rsBuscaCliente.BuscaValores("idcliente", "cliente", " clientenom = '" & Replace(C1TrueDBGrid1.Columns(1).Text, "'", "''") & "'")

        If Not IsDBNull(rstId_Cliente) Then
            clsVaribles.IDCliente = CLng(rstId_Cliente)
        Else
            ' An id of 0 is stored when the name matches no client. The shared value is set before
            ' the dialog opens.
            clsVaribles.IDCliente = 0
        End If
        frm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frm.Dispose()
    End Sub

    Private Sub C1TrueDBGrid1_FetchCellStyle(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles C1TrueDBGrid1.FetchCellStyle

        Dim estatus As String
        ' Appending "" forces a String, so an empty cell simply matches neither status.
        estatus = Me.C1TrueDBGrid1.Item(e.Row, e.Col) & ""
        ' Only ESTATUS has FetchStyle enabled, so only its cells reach this handler. Any other
        ' text keeps the default style.
        If estatus = "VENCIDO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If
        If estatus = "POR VENCER" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If

    End Sub
    ''' <summary>
    ''' Uses the same status-to-color rules as the first grid, applied to Grid2.
    ''' </summary>
    Private Sub grid2_FetchCellStyle(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles Grid2.FetchCellStyle

        Dim estatus As String
        estatus = Me.Grid2.Item(e.Row, e.Col) & ""
        If estatus = "VENCIDO" Then
            e.CellStyle.BackColor = Color.Red
            e.CellStyle.ForeColor = Color.White
        End If
        If estatus = "POR VENCER" Then
            e.CellStyle.BackColor = Color.Yellow
            e.CellStyle.ForeColor = Color.Black
        End If

    End Sub

    Private Sub BTSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTSalir.Click
        ' The form is hidden before Close releases it.
        Me.Hide()
        Me.Close()
    End Sub


    Private Sub C1TrueDBGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub
End Class
