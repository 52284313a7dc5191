' The main form, created through My.Application's forms and shown as the program starts it,
' shared by the tests of the "main form" collection.
Public Class MainForm
    Implements IDisposable

    Public ReadOnly Form As frmMain = Global.RQX_PCPS.My.MyProject.Forms.frmMain

    Public Sub New()
        Form.Show()
        Application.DoEvents()
    End Sub

    ' As frmMain_FormClosing does without a cable: stops the cable search.
    Public Sub Dispose() Implements IDisposable.Dispose
        CurrComPort = -1
    End Sub
End Class

<CollectionDefinition("main form")>
Public Class MainFormCollection
    Implements ICollectionFixture(Of MainForm)
End Class
