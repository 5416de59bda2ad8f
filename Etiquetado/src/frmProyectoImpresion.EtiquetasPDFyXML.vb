' Routes label actions from buttons and tree-view menu items to three shared routines:
' ImprimirEtiquetas for pallets, ImprimirEtiquetaBultos for packages, and
' ImprimirEtiquetasVistaBultos for the packages view. Handlers in the PDF region always pass True
' with ImagenEtiqueta. Handlers in the XML region always pass False with DatosEtiqueta. A button
' and a menu item for the same action therefore end up in an identical call.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.Common

Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

#Region "Enumeraciones"

    ''' <summary>
    ''' The explicit values 1 and 2 keep the numeric form of each member fixed, even if the members
    ''' are reordered.
    ''' </summary>
    Public Enum TiposDatosEtiquetas
        ImagenEtiqueta = 1
        DatosEtiqueta = 2
    End Enum

#End Region

#Region "Estructuras"

    ''' <summary>
    ''' Holds an array of ListView rows as one value, so a group of items can be passed around as a
    ''' single object.
    ''' </summary>
    Public Structure NSerieDragDrop
        Public NSerie() As ListViewItem
    End Structure

#End Region


#Region "Menús Treeview"

    Private Sub mnuAsignarBultosPalet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAsignarBultosPalet.Click

        ' Raises the button's Click event, so the menu item runs the button's handler instead of a
        ' second copy of its logic.
        btnAsignarPalets.PerformClick()

    End Sub


#End Region

#Region "PDF"


    Private Sub btnImprimirPaletPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                        Handles btnImprimirPaletPDF.Click

        ' The pallet button and its menu item make the same call, so changing the arguments here
        ' means changing both.
        ImprimirEtiquetas(True, TiposDatosEtiquetas.ImagenEtiqueta)

    End Sub

    Private Sub mnuImprimirEtiquetasPaletPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImprimirEtiquetasPaletPDF.Click

        ImprimirEtiquetas(True, TiposDatosEtiquetas.ImagenEtiqueta)

    End Sub

    Private Sub mnuImprimirEtiquetasBultoPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImprimirEtiquetasBultoPDF.Click

        ImprimirEtiquetaBultos(True, TiposDatosEtiquetas.ImagenEtiqueta)

    End Sub


    Private Sub mnuImprimirEtiquetasBultosPDFVista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImprimirEtiquetasBultosPDFVista.Click

        ' Uses the packages-view routine, the same one btnImprimirBultosPDF_Click calls, not
        ' ImprimirEtiquetaBultos.
        ImprimirEtiquetasVistaBultos(True, TiposDatosEtiquetas.ImagenEtiqueta)

    End Sub

    Private Sub btnImprimirBultosPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirBultosPDF.Click

        ImprimirEtiquetasVistaBultos(True, TiposDatosEtiquetas.ImagenEtiqueta)
    End Sub
#End Region

#Region "Datagrid Bultos"
    Private Sub dgBultos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBultos.CellContentClick

    End Sub

#End Region

#Region "XML"

    Private Sub btnGenerarXMLEtiquetasBultos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerarXMLEtiquetasBultos.Click
        ' The XML packages-view actions reuse the PDF routine with the opposite flag and
        ' DatosEtiqueta.
        ImprimirEtiquetasVistaBultos(False, TiposDatosEtiquetas.DatosEtiqueta)
    End Sub

    Private Sub mnuGenerarEtiquetasBultosXMLVista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGenerarEtiquetasBultosXMLVista.Click

        ImprimirEtiquetasVistaBultos(False, TiposDatosEtiquetas.DatosEtiqueta)

    End Sub

    Private Sub btnGenerarXMLEtiquetasPalet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerarXMLEtiquetasPalet.Click
        ' This pairs False with DatosEtiqueta for pallets, as mnuGenerarEtiquetasPaletXML_Click
        ' does.
        ImprimirEtiquetas(False, TiposDatosEtiquetas.DatosEtiqueta)
    End Sub

    Private Sub mnuGenerarEtiquetasPaletXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGenerarEtiquetasPaletXML.Click

        ImprimirEtiquetas(False, TiposDatosEtiquetas.DatosEtiqueta)


    End Sub

    Private Sub mnuGenerarEtiquetasBultoXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGenerarEtiquetasBultoXML.Click

        ImprimirEtiquetaBultos(False, TiposDatosEtiquetas.DatosEtiqueta)


    End Sub


#End Region


End Class
