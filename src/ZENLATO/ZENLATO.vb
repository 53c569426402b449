' Part of a Windows Forms window class: the constructor builds the designer's controls, Dispose
' releases them, and it holds six pairs of Double arrays.
Imports System.Security.Cryptography
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Devices
Imports System.Net.Sockets
Imports System.Management
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Security.AccessControl
Imports System.Data.OleDb

Namespace ZENLATO
Partial Public Class ZENLATO
    Inherits System.Windows.Forms.Form
#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose (disposing True) and when the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally, so the base cleanup still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的

#End Region


    ''' <summary>
    ''' VB bounds are inclusive, so (50) gives 51 elements and (10) gives 11.
    ''' </summary>
    Dim ZX2(50), ZY2(50) As Double, SX1(50), SY1(50) As Double, AX2(50), AY2(50) As Double, XX1(50), XY1(50) As Double, QX2(10), QY2(10) As Double, WX1(10), WY1(10) As Double

End Class
End Namespace
