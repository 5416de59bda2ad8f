' Loads an order from an XML stream into the form and then shows its articles with their status.
' LeerPedidoXML copies header values from the first row into labels and refills the shared
' ElementosArticulosPedido table in Aplicacion.dsProyecto. CargarTablaArticulosPedido then paints
' that table into lstArticulosPedido. The list reads only the shared table, so LeerPedidoXML must
' run before it.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

    Private Sub LeerPedidoXML(ByVal StreamXML As Stream)
        Try
            ' A new DataSet replaces the previous one on each call, so no tables or rows are kept
            ' from an earlier load.
            dsXMLPedido = New DataSet
            dsXMLPedido.ReadXml(StreamXML)

            If dsXMLPedido.Tables.Count > 0 Then
                If dsXMLPedido.Tables(0).Rows.Count > 0 Then
                    With dsXMLPedido.Tables(0).Rows
                        ' Only "idexp" is treated as optional. If any other column named below is
                        ' missing, the indexer throws and the Catch handler reports it.
                        Dim bTieneID As Boolean = dsXMLPedido.Tables(0).Columns.Contains("idexp")

                        If bTieneID Then
                            lbIDExpediente.Text = ExtraeCampo(.Item(0)("idexp"), "", True)
                        Else
                            lbIDExpediente.Text = ""
                        End If
                        lblExpediente.Text = ExtraeCampo(.Item(0)("expediente"), "", True)
                        lblNEmpresa.Text = ExtraeCampo(.Item(0)("codigo_empresa"), "", True)
                        lblNomEmpresa.Text = ExtraeCampo(.Item(0)("nombre_empresa"), "", True)
                        lblTipoProveedor.Text = ExtraeCampo(.Item(0)("tipo_provee"), "", True)
                        lblDestino.Text = ExtraeCampo(.Item(0)("descrip_destino"), "", True)
                    End With

                    ' The table is cleared only after the XML is known to hold rows. An empty or
                    ' failed file therefore leaves the previously loaded articles in place.
                    Aplicacion.dsProyecto.ElementosArticulosPedido.Rows.Clear()
                    ' Sorting by adjudica, lote and codigo_art, then copying with ToTable, makes
                    ' the rows go into the table in that order.
                    Dim viewAux As New DataView(dsXMLPedido.Tables(0), "", "adjudica,lote,codigo_art", DataViewRowState.CurrentRows)
                    Dim dtAux As DataTable = viewAux.ToTable
                    For Each rw As DataRow In dtAux.Rows
                        ' Commas are removed from lote, codigo_art, tipo_art and cant_adjudica.
                        ' The article number is padded to four digits and joined to the type:
                        ' codigo_art "1,2" with tipo_art "A" becomes "0012/A". The same
                        ' cant_adjudica value fills both of the last two arguments.
                        Aplicacion.dsProyecto.ElementosArticulosPedido.AddElementosArticulosPedidoRow(ExtraeCampo(rw("adjudica"), "", True), _
                                                            Replace(ExtraeCampo(rw("lote"), "", True), ",", ""), _
                                                            Replace(ExtraeCampo(rw("codigo_art"), "", True), ",", "").PadLeft(4, "0"c) & "/" & Replace(ExtraeCampo(rw("tipo_art"), "", True), ",", ""), _
                                                            Replace(ExtraeCampo(rw("tipo_art"), "", True), ",", ""), _
                                                            ExtraeCampo(rw("nombre_art"), "", True), _
                                                            ExtraeCampo(rw("descriptor_aparato"), "", True), _
                                                            TextoNumerico(Replace(ExtraeCampo(rw("cant_adjudica"), "0", True), ",", ""), "0"), _
                                                            TextoNumerico(Replace(ExtraeCampo(rw("cant_adjudica"), "0", True), ",", ""), "0"))
                    Next
                Else
                    MsgBox("El archivo indicado no contiene ningún artículo", MsgBoxStyle.Exclamation)
                End If
            Else
                MsgBox("Error cargando archivo de pedido: el archivo indicado no contiene información", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Error cargando archivo de pedido: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub CargarTablaArticulosPedido()
        Try
            ' When the shared table is empty, the list is not cleared, so any rows already shown
            ' stay visible.
            If Aplicacion.dsProyecto.ElementosArticulosPedido.Rows.Count > 0 Then
                lstArticulosPedido.Items.Clear()
                For Each rw As DataRow In Aplicacion.dsProyecto.ElementosArticulosPedido.Rows
                    With lstArticulosPedido.Items.Add(CStr(ExtraeCampo(rw("NAdjudicacion"), "", True)))
                        .SubItems.Add(ExtraeCampo(rw("NLote"), "", True))
                        .SubItems.Add(ExtraeCampo(rw("NArticulo"), "", True))
                        .SubItems.Add(ExtraeCampo(rw("NomArticulo"), "", True))
                        .SubItems.Add(ExtraeCampo(rw("NElemento"), "", True))
                        .SubItems.Add(ExtraeCampo(rw("Cantidad"), "", True))
                        .SubItems.Add(ExtraeCampo(rw("Pendiente"), "", True))
                        .ToolTipText = "Adjudicación: " & ExtraeCampo(rw("NAdjudicacion"), "", True) & vbCrLf & _
                                        "Lote: " & ExtraeCampo(rw("NLote"), "", True) & vbCrLf & _
                                        "Nº Artículo: " & ExtraeCampo(rw("NArticulo"), "", True) & vbCrLf & _
                                        "Nombre: " & ExtraeCampo(rw("NomArticulo"), "", True) & vbCrLf & _
                                        "Elemento: " & ExtraeCampo(rw("NElemento"), "", True) & vbCrLf & _
                                        "Cantidad: " & ExtraeCampo(rw("Cantidad"), "", True) & vbCrLf & _
                                        "Pendiente: " & ExtraeCampo(rw("Pendiente"), "", True)
                        ' Option Strict Off lets these late-bound values be compared as numbers. A
                        ' row turns green when nothing is pending, coral when pending is at least
                        ' the quantity, and yellow otherwise. For example, with quantity 10,
                        ' pending 0 is green, 10 is coral and 4 is yellow.
                        If ExtraeCampo(rw("Pendiente"), 0, True) <= 0 Then
                            .BackColor = Color.LightGreen
                        ElseIf ExtraeCampo(rw("Pendiente"), 0, True) >= ExtraeCampo(rw("Cantidad"), 0, True) Then
                            .BackColor = Color.LightCoral
                        Else
                            .BackColor = Color.LightYellow
                        End If
                    End With
                Next
            End If
        Catch ex As Exception
            ' Errors in the list fill show the same order-loading message as the reader.
            MsgBox("Error cargando archivo de pedido: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


End Class
