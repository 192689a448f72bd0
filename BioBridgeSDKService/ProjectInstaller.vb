Imports System.ComponentModel
Imports System.Configuration.Install

''' <summary>
''' Registers the service to run as LocalSystem; its ServiceName must stay equal to Service1's.
''' </summary>
Public Class ProjectInstaller

    Public Sub New()
        MyBase.New()

        'This call is required by the Designer.
        InitializeComponent()

    End Sub

End Class
