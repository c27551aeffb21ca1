Imports System.Drawing.Printing

Public Class PrintTests

    Private Shared Function Preview(main As frmMain) As PreviewPageInfo()
        Dim controller As New PreviewPrintController
        main.prtDoc.PrintController = controller
        main.prtDoc.Print()
        Return controller.GetPreviewPageInfo()
    End Function

    <Fact>
    Public Sub PrintingDrawsTheListShownOnAsManyPagesAsItNeeds()
        Using main = Ui.Start(TestTll.Write(more:=120))
            Assert.Equal(2, Preview(main).Length)
            Assert.Equal(2, Preview(main).Length)
            main.optRadio.Checked = True
            Assert.Single(Preview(main))
        End Using
    End Sub

End Class
