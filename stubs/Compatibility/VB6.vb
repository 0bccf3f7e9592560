' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which is not
' to be had here: only the members UMSSetEnv calls.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>A control array of group boxes, as the upgraded form declares it.</summary>
    Public Class GroupBoxArray
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Private ReadOnly indexes As New Dictionary(Of GroupBox, Short)

        Public Sub SetIndex(ByVal box As GroupBox, ByVal index As Short)
            indexes(box) = index
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Module Support
        ''' <summary>The string resource "str" &amp; ID of the program that runs.</summary>
        Public Function LoadResString(ByVal ID As Integer) As String
            Dim program As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly()
            Return New System.Resources.ResourceManager(program.GetName().Name & ".Resources", program).GetString("str" & ID)
        End Function
    End Module

End Namespace
