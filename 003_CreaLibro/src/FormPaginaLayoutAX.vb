''' <summary>
''' When the form is first shown, it sizes itself, fills itself with the image control, enables
''' editing, hides the toolbar off-screen, and sets pen, eraser and undo limits.
''' </summary>
Public Class FormPaginaLayoutAX


    Private Sub FormPaginaLayoutAX_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.Height = 700
        Me.Width = 500


        AxImageKitPaginaLibro.Top = 0
        AxImageKitPaginaLibro.Left = 0
        ' Uses the form's outer size, borders included, rather than its client area.
        AxImageKitPaginaLibro.Width = Me.Width
        AxImageKitPaginaLibro.Height = Me.Height


        AxImageKitPaginaLibro.Edit.EditEnable = True
        AxImageKitPaginaLibro.Edit.ToolBarCloseBox = True

        'Off-screen
        AxImageKitPaginaLibro.Edit.ToolBarLeft = -1000
        AxImageKitPaginaLibro.Edit.ToolBarTop = -1000


        ' The toolbar was already placed off-screen above, so it opens out of view.
        AxImageKitPaginaLibro.Edit.ShowToolBar(IMAGEKIT7Lib.EditToolBarModeConstants.EditToolBarModeSimpleNoUseEdittext)
        '' Predefinita 3
        AxImageKitPaginaLibro.Edit.PenSize = IMAGEKIT7Lib.PenSizeConstants.PenSizeNormal
        '' Predefinita 3 
        AxImageKitPaginaLibro.Edit.EraserSize = IMAGEKIT7Lib.EraserSizeConstants.EraserSizeNormal
        ' Predefinito 60
        AxImageKitPaginaLibro.Edit.UndoRasterCountMax = 15

        ' The toolbar is moved again after it is shown, and any error here is ignored.
        Try
            'Off-screen
            AxImageKitPaginaLibro.Edit.ToolBarLeft = -2000
            AxImageKitPaginaLibro.Edit.ToolBarTop = -2000
        Catch ex As Exception

        End Try

    End Sub

End Class
