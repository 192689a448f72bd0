<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Naming", "CA1726")> _
Partial Class BioBirdge
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AxBioBridgeSDK1 As AxBioBridgeSDKLib.AxBioBridgeSDK

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BioBirdge))
        Me.AxBioBridgeSDK1 = New AxBioBridgeSDKLib.AxBioBridgeSDK
        CType(Me.AxBioBridgeSDK1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxBioBridgeSDK1
        '
        Me.AxBioBridgeSDK1.Enabled = True
        Me.AxBioBridgeSDK1.Location = New System.Drawing.Point(8, 8)
        Me.AxBioBridgeSDK1.Name = "AxBioBridgeSDK1"
        Me.AxBioBridgeSDK1.OcxState = CType(resources.GetObject("AxBioBridgeSDK1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxBioBridgeSDK1.Size = New System.Drawing.Size(100, 50)
        Me.AxBioBridgeSDK1.TabIndex = 0
        '
        'BioBirdge
        '
        Me.Controls.Add(Me.AxBioBridgeSDK1)
        Me.Name = "BioBirdge"
        Me.Size = New System.Drawing.Size(120, 72)
        CType(Me.AxBioBridgeSDK1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
