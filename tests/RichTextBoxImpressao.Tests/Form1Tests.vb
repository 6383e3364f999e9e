' One test a job of Form1, each through the button that starts it; the modal dialogs are answered
' from a timer, as a user would.
Public Class Form1Tests

    Private Shared Sub Click(form As Form1, button As String)
        CType(form.Controls(button), Button).PerformClick()
    End Sub

    ' Clicks the button and, on each tick while its modal dialog runs, answers the dialog on top,
    ' again until the dialog has taken the answer.
    Private Shared Sub ClickAndAnswer(form As Form1, button As String, answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Visible)
                                   If dialog IsNot form Then answer(dialog)
                               End Sub
        timer.Start()
        Click(form, button)
        timer.Dispose()
    End Sub

    Private Shared Sub Accept(dialog As Form)
        CType(dialog.AcceptButton, Button)?.PerformClick()
    End Sub

    Private Shared Sub Cancel(dialog As Form)
        CType(dialog.CancelButton, Button)?.PerformClick()
    End Sub

    ' Counts the pages that PrintDocument1 gives to the preview, or to the printer, while the action runs.
    Private Shared Function PagesDuring(form As Form1, toPreview As Boolean, action As Action) As Integer
        Dim pages As Integer = 0
        Dim onPage As PrintPageEventHandler = Sub() If form.PrintDocument1.PrintController.IsPreview = toPreview Then pages += 1
        AddHandler form.PrintDocument1.PrintPage, onPage
        action()
        RemoveHandler form.PrintDocument1.PrintPage, onPage
        Return pages
    End Function

    ' Shows the preview and closes it, and whatever it shows on top, once its run has ended.
    Private Shared Function PreviewPages(form As Form1) As Integer
        Dim ended As Boolean = False
        Dim onEnd As PrintEventHandler = Sub() ended = True
        AddHandler form.PrintDocument1.EndPrint, onEnd
        Dim pages As Integer = PagesDuring(form, True, Sub() ClickAndAnswer(form, "btnVisualizar", Sub(dialog) If ended Then dialog.Close()))
        RemoveHandler form.PrintDocument1.EndPrint, onEnd
        Return pages
    End Function

    Private Shared Sub FillLines(form As Form1, count As Integer)
        form.RichTextBoxPrintCtrl1.Text = String.Join(vbLf, Enumerable.Range(1, count).Select(Function(i) "Linha " & i & " do texto longo"))
    End Sub

    <Fact>
    Public Sub Start_OpensFormWithBoxAndButtons()
        Assert.Equal(GetType(Form1), GetType(Form1).Assembly.EntryPoint.DeclaringType)
        Using form As New Form1()
            form.Show()
            Assert.NotNull(form.PrintPreviewDialog1.Icon)
            Assert.True(form.RichTextBoxPrintCtrl1.Visible)
            For Each text As String In {"Configurar Página", "Visualizar Impressão", "Imprimir", "Imagem", "Iniciar Dados"}
                Assert.Contains(form.Controls.Cast(Of Control)(), Function(c) c.Text = text AndAlso c.Visible)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub IniciarDados_WritesSixLinesInTheirFontsAndColours()
        Using form As New Form1()
            form.Show()
            form.RichTextBoxPrintCtrl1.Text = "antigo"
            Click(form, "btnIniciar")
            Dim box = form.RichTextBoxPrintCtrl1
            Assert.Equal({"Lanvevio .net ", "Quase Tudo", "Para VB.NET", "C# , ASP .NET ",
                          "e outros recursos da plataforma .NET", "http://www.lanvevio.net", ""}, box.Lines)
            Dim expected = {(18.0F, True, box.ForeColor), (16.0F, False, Color.DarkBlue), (14.0F, False, Color.Orange),
                            (12.0F, False, Color.Green), (12.0F, False, Color.Red), (10.0F, False, Color.Black)}
            For line As Integer = 0 To 5
                box.Select(box.Text.IndexOf(box.Lines(line)), 1)
                Assert.Equal(expected(line), (box.SelectionFont.Size, box.SelectionFont.Bold, box.SelectionColor))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Imagem_LoadsTheFileOntoTheClipboardAndCancelChangesNothing()
        ' Mono's file dialog can hang on close while it draws thumbnails of the image files that it
        ' lists, and it knows them by their extension: the test's image has none of those, in a folder
        ' of its own.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim path As String = IO.Path.Combine(IO.Directory.CreateDirectory(folder).FullName, "imagem.dat")
        Using image As New Bitmap(7, 5)
            image.Save(path, Imaging.ImageFormat.Png)
        End Using
        Using form As New Form1()
            form.Show()
            Clipboard.SetText("antes")
            ClickAndAnswer(form, "btnImagem", AddressOf Cancel)
            Assert.Equal("antes", Clipboard.GetText())
            Assert.False(Clipboard.ContainsImage())

            ' A file that is no image is refused with a message, and the clipboard keeps its text.
            form.OpenFileDialog1.FileName = IO.Path.Combine(folder, "notas.txt")
            IO.File.WriteAllText(form.OpenFileDialog1.FileName, "texto")
            ClickAndAnswer(form, "btnImagem", AddressOf Accept)
            Assert.Equal("antes", Clipboard.GetText())

            form.OpenFileDialog1.FileName = path
            ClickAndAnswer(form, "btnImagem", AddressOf Accept)
            Assert.True(Clipboard.ContainsImage())
            Assert.Null(CType(form.Controls("picImagem"), PictureBox).Image)
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurarPagina_WiderMarginsGiveMorePreviewPages()
        Using form As New Form1()
            form.Show()
            FillLines(form, 150)
            Dim before As Integer = PreviewPages(form)
            ClickAndAnswer(form, "btnConfigurar", Sub(dialog)
                                                      For Each name As String In {"textbox_left", "textbox_right", "textbox_top", "textbox_bottom"}
                                                          dialog.Controls.Find(name, True)(0).Text = "70"
                                                      Next
                                                      Accept(dialog)
                                                  End Sub)
            Assert.True(PreviewPages(form) > before)
        End Using
    End Sub

    <Fact>
    Public Sub VisualizarImpressao_GivesAPageForEachPartOfTheText()
        Using form As New Form1()
            form.Show()
            Assert.Equal(1, PreviewPages(form))
            FillLines(form, 200)
            Assert.True(PreviewPages(form) > 1)
        End Using
    End Sub

    <Fact>
    Public Sub Imprimir_BetweenPreviewsPrintsAllPagesAndCancelPrintsNothing()
        Using form As New Form1()
            form.Show()
            FillLines(form, 200)
            Dim previewed As Integer = PreviewPages(form)
            Assert.Equal(previewed, PagesDuring(form, False, Sub() ClickAndAnswer(form, "btnImprimir", AddressOf Accept)))
            Assert.Equal(previewed, PreviewPages(form))
            Assert.Equal(0, PagesDuring(form, False, Sub() ClickAndAnswer(form, "btnImprimir", AddressOf Cancel)))
        End Using
    End Sub

End Class
