Imports System.Drawing.Printing

Public Class Form1


    Private Sub btnConfigurar_Click(ByVal sender As System.Object,
                                    ByVal e As System.EventArgs) _
                                    Handles btnConfigurar.Click
        PageSetupDialog1.ShowDialog()
    End Sub
    Private Sub btnVisualizar_Click(ByVal sender As System.Object,
                                      ByVal e As System.EventArgs) _
                                      Handles btnVisualizar.Click
        ' Mono leaves the last job's controller on PrintDocument1: with none, the preview sets its own.
        PrintDocument1.PrintController = Nothing
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) _
                                  Handles btnImprimir.Click
        ' Mono's print dialog wraps the controller that PrintDocument1 has: it must be the printer's.
        PrintDocument1.PrintController = New StandardPrintController()
        ' PrintDocument1.Print runs only when the user confirms with OK, so cancelling prints
        ' nothing.
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub btnIniciar_Click(ByVal sender As System.Object,
                          ByVal e As System.EventArgs) Handles btnIniciar.Click
        With RichTextBoxPrintCtrl1
            .BackColor = Color.White
            ' Clearing first keeps repeated clicks from appending the sample text again.
            .Clear()

            .BulletIndent = 10
            ' Each Selection setting applies to the text inserted next at the caret, so font,
            ' colour and bullet are set before every SelectedText assignment.
            .SelectionFont = New Font("Georgia", 18, FontStyle.Bold)
            .SelectedText = "Lanvevio .net " & vbLf
            .SelectionFont = New Font("Verdana", 16)
            ' Bullets stay on for each following inserted line until SelectionBullet is set back
            ' to False.
            .SelectionBullet = True
            .SelectionColor = Color.DarkBlue
            .SelectedText = "Quase Tudo" & vbLf
            .SelectionFont = New Font("Verdana", 14)
            .SelectionColor = Color.Orange
            .SelectedText = "Para VB.NET" & vbLf
            .SelectionFont = New Font("Verdana", 12)
            .SelectionColor = Color.Green
            .SelectedText = "C# , ASP .NET " & vbLf
            .SelectionColor = Color.Red
            .SelectedText = "e outros recursos da plataforma .NET" & vbLf
            .SelectionBullet = False
            .SelectionFont = New Font("Tahoma", 10)
            .SelectionColor = Color.Black
            .SelectedText = "http://www.lanvevio.net" & vbLf

        End With
    End Sub

    Private Sub btnImagem_Click(ByVal sender As System.Object,
                          ByVal e As System.EventArgs) _
                          Handles btnImagem.Click

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                picImagem.Load(OpenFileDialog1.FileName)
            Catch ex As Exception
                MessageBox.Show("Não foi possível abrir a imagem: " & ex.Message)
                Exit Sub
            End Try
            ' The image reaches the rich text box through the clipboard, which Paste inserts at
            ' the caret. This replaces whatever the clipboard held, and the picture box is emptied
            ' afterwards.
            Clipboard.SetImage(picImagem.Image)
            picImagem.Image = Nothing
            RichTextBoxPrintCtrl1.Paste()
        End If

    End Sub

    ''' <summary>
    ''' Holds the character position where the next page starts; BeginPrint resets it and each
    ''' PrintPage call advances it.
    ''' </summary>
    Dim verificaImpressao As Integer
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Each print or preview job must start again from the first character, not from where the
        ' previous job stopped.
        verificaImpressao = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The returned position becomes the start of the next page, so one page at a time is taken
        ' from the text. For example, with 5000 characters, a page returning 2100 makes 2100 <
        ' 5000, so another page follows from 2100. Printing stops once the position reaches
        ' TextLength, and empty text gives 0 < 0, which is one page.
        verificaImpressao = RichTextBoxPrintCtrl1.Print(verificaImpressao, RichTextBoxPrintCtrl1.TextLength, e)
        If (verificaImpressao < RichTextBoxPrintCtrl1.TextLength) Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

End Class
