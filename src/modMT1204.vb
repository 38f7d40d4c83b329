
''' <summary>
''' Runs subSELVEVAN_Init first, then mFrmMT1204 in the Windows Forms message loop.
''' </summary>
Module modMT1204

    <STAThread()>
    Sub Main()
        subSELVEVAN_Init()
        Application.Run(New mFrmMT1204)
    End Sub

End Module
