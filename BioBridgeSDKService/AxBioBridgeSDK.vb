Namespace AxBioBridgeSDKLib

    ''' <summary>
    ''' Windows Forms wrapper that hosts the terminal's ActiveX control by its CLSID.
    ''' </summary>
    Public Class AxBioBridgeSDK
        Inherits System.Windows.Forms.AxHost

        Public Sub New()
            MyBase.New("17972781-9772-44F7-9255-E1E70418DA5C")
        End Sub

    End Class

End Namespace
