' Stand-in for the Print button of the print preview window: Mono's PrintPreviewDialog shows the button but
' leaves its work undone (it only writes "do print here"). Here it prints the previewed document on the
' default printer, past the preview's own controller. On .NET the window has no ToolBar, its own button
' prints, and nothing is added.
' Mono's printer page also places text by its coordinates read as points, where it places lines and boxes
' in hundredths of an inch, and drops text boxed in a rectangle it then misses: pages are drawn in points
' scaled to hundredths, so both land where the page puts them (text prints at 72% of its size); Mono hands
' back the same Graphics for every page, so each page's scale is set afresh.
' Mono also asks CUPS to turn a landscape page that it has already laid out across (pages 2 onward come out
' a quarter turn round), so CUPS is told portrait.
Public Module modPreviewPrint
    Public Sub PreviewPrintButton(ByVal dlgPreview As PrintPreviewDialog)
        For Each ctl As Control In dlgPreview.Controls
            If TypeOf ctl Is ToolBar Then AddHandler CType(ctl, ToolBar).ButtonClick, AddressOf PrintButtonClick
        Next
    End Sub

    Private Sub PrintButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
        If CType(sender, ToolBar).Buttons.IndexOf(e.Button) <> 0 Then Exit Sub
        Dim doc As Printing.PrintDocument = CType(CType(sender, ToolBar).Parent, PrintPreviewDialog).Document
        Dim ctlPreview As Printing.PrintController = doc.PrintController
        doc.PrintController = New clsPrintController
        doc.Print()
        doc.PrintController = ctlPreview
    End Sub

    Private Class clsPrintController
        Inherits Printing.StandardPrintController

        Public Overrides Function OnStartPage(ByVal document As Printing.PrintDocument, ByVal e As Printing.PrintPageEventArgs) As Graphics
            Dim g As Graphics = MyBase.OnStartPage(document, e)
            g.PageUnit = GraphicsUnit.Point
            g.ResetTransform()
            g.ScaleTransform(0.72F, 0.72F)
            Return g
        End Function

        Public Overrides Sub OnEndPrint(ByVal document As Printing.PrintDocument, ByVal e As Printing.PrintEventArgs)
            Dim bLandscape As Boolean = document.DefaultPageSettings.Landscape
            document.DefaultPageSettings.Landscape = False
            MyBase.OnEndPrint(document, e)
            document.DefaultPageSettings.Landscape = bLandscape
        End Sub
    End Class
End Module
