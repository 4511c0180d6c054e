Imports System.IO
Imports UtilidadesNet

Namespace Global.DisenoTicket

    ''' <summary>
    ''' Tickets and kitchen orders. A printer is a device: the text is written, appended, to its Port,
    ''' or to its DEVICE when Port is empty.
    ''' </summary>
    Public Class Imprimir
        ''' <summary>
        ''' Reads sale lines and printer rows through this connection, and marks units as prepared.
        ''' </summary>
        Private ReadOnly _conexionNet As ConexionNet
        ''' <summary>
        ''' The decimal places for the amounts that ImprimirTicket prints.
        ''' </summary>
        Private ReadOnly _numDecimales As Integer

        Public Sub New(conexionNet As ConexionNet, rutaBD As String, numDecimales As Integer)
            _conexionNet = conexionNet
            _numDecimales = numDecimales
        End Sub

        ''' <summary>The ticket of the open sale lines of a table, with their total.</summary>
        Public Sub ImprimirTicket(impresora As String, numCaracteres As Integer, codigoMesa As String, mesa As String, salon As String, secuenciaCorte As String, puerto As String, preticket As Boolean)
            Dim texto As String = mesa & " " & codigoMesa & " - " & salon & vbCrLf
            If preticket Then texto &= "PRETICKET" & vbCrLf
            texto &= New String("-"c, numCaracteres) & vbCrLf
            Dim total As Double = 0
            ' All open sales of the table (Terminar false) are read together, so the ticket lists
            ' and totals every one of them.
            Dim lector As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("SELECT unidades, articulo, importe FROM t_linVentasMesas WHERE numVenta IN (SELECT numventa FROM t_moviVentas WHERE codMesa=? AND Terminar=false)", codigoMesa)
            While lector.Read()
                ' A null importe prints and counts as 0.
                Dim importe As Double = If(IsDBNull(lector("importe")), 0, lector("importe"))
                total += importe
                texto &= Linea(lector("unidades") & " " & lector("articulo"), FormatNumber(importe, _numDecimales), numCaracteres)
            End While
            lector.Close()
            texto &= New String("-"c, numCaracteres) & vbCrLf
            texto &= Linea("TOTAL", FormatNumber(total, _numDecimales), numCaracteres)
            ' Port, when not empty, wins over the printer path. The cut goes last, so the ticket
            ' ends with it.
            Enviar(If(puerto <> "", puerto, impresora), texto & Corte(secuenciaCorte))
        End Sub

        ''' <summary>
        ''' The kitchen order of the units of a sale still to prepare, on the kitchen printer; the
        ''' printed units are then marked as prepared. Returns the text printed.
        ''' </summary>
        Public Function imprimirEnvioCocina(numCaracteres As Integer, numVenta As String, numDecimales As Integer, comandaIndividual As Boolean, comandaBolsaIndividual As Boolean, numeroCocinas As Integer, codMesa As String, nomMesa As String, nomSalon As String, nomEmpleado As String, reimpresion As Boolean) As String
            Dim cabecera As String = nomSalon & " - " & nomMesa & vbCrLf & nomEmpleado & vbCrLf & "Venta " & numVenta & vbCrLf
            If reimpresion Then cabecera &= "REIMPRESION" & vbCrLf
            cabecera &= New String("-"c, numCaracteres) & vbCrLf

            Dim comandas As New List(Of String)
            Dim todas As String = ""
            ' Only lines with units still to prepare are read. Tortilla with 2 units and 0
            ' prepared gives 2 pending; a fully prepared line is skipped.
            Dim lector As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("SELECT articulo, unidades - unidadesPrepara AS pendientes FROM t_linVentasMesas WHERE numVenta=? AND unidades<>unidadesPrepara", numVenta)
            While lector.Read()
                ' Per-unit mode wins over per-line mode. 1 Paella and 2 Tortilla give three
                ' tickets per unit, two per line, or one in the default mode.
                If comandaBolsaIndividual Then
                    For unidad As Integer = 1 To lector("pendientes")
                        comandas.Add(Linea("1 " & lector("articulo"), "", numCaracteres))
                    Next
                ElseIf comandaIndividual Then
                    comandas.Add(Linea(lector("pendientes") & " " & lector("articulo"), "", numCaracteres))
                Else
                    todas &= Linea(lector("pendientes") & " " & lector("articulo"), "", numCaracteres)
                End If
            End While
            lector.Close()
            ' Skipped when empty, so a sale with nothing pending yields no ticket at all.
            If todas <> "" Then comandas.Add(todas)

            Dim impresora As String = "", puerto As String = "", secuencia As String = ""
            lector = _conexionNet.ConsultaBD_DataTableReader("SELECT * FROM t_impresora WHERE Tipo='cocina'")
            ' Only the first cocina row is used. Without one, the destination stays empty and
            ' AppendAllText rejects it, so such a row is needed whenever anything is pending.
            If lector.Read() Then
                impresora = If(IsDBNull(lector("DEVICE")), "", lector("DEVICE"))
                puerto = If(IsDBNull(lector("Port")), "", lector("Port"))
                secuencia = If(IsDBNull(lector("SECUENCIA_CORTE")), "", lector("SECUENCIA_CORTE"))
            End If
            lector.Close()

            Dim texto As String = ""
            ' Each kitchen gets the full set: two kitchens and three tickets print six, each
            ' ending with the cut.
            For cocina As Integer = 1 To numeroCocinas
                For Each comanda As String In comandas
                    texto &= cabecera & comanda & Corte(secuencia)
                Next
            Next
            If texto <> "" Then
                Enviar(If(puerto <> "", puerto, impresora), texto)
                ' Marking follows the write, so if writing throws, the units stay pending. It
                ' covers the whole sale, so the next call finds nothing.
                _conexionNet.GrabacionBD("UPDATE t_linVentasMesas SET unidadesPrepara=unidades WHERE numVenta=?", numVenta)
            End If
            Return texto
        End Function

        ' The left text, cut where it would reach the right one, and the right text at the end of the line.
        Private Shared Function Linea(izquierda As String, derecha As String, ancho As Integer) As String
            ' At width 24 with "3.50" on the right, room is 19: the left text is cut to 19 and
            ' padded to 20, for 24 in all. An empty right text pads to the full width. A right
            ' text longer than the width gives PadRight a negative length, which throws.
            Dim sitio As Integer = Math.Max(0, ancho - derecha.Length - 1)
            If izquierda.Length > sitio Then izquierda = izquierda.Substring(0, sitio)
            Return izquierda.PadRight(ancho - derecha.Length) & derecha & vbCrLf
        End Function

        ' The cut sequence is kept as decimal character codes separated by commas.
        Private Shared Function Corte(secuencia As String) As String
            Corte = ""
            For Each codigo As String In secuencia.Split(","c)
                ' Blank entries are skipped, so an empty sequence adds no cut and a trailing comma
                ' is harmless. A non-numeric entry makes CInt throw.
                If codigo.Trim() <> "" Then Corte &= Chr(CInt(codigo))
            Next
        End Function

        Private Shared Sub Enviar(destino As String, texto As String)
            ' Appends, creating the file if needed, so each print adds to the device's file.
            File.AppendAllText(destino, texto)
        End Sub
    End Class

End Namespace
