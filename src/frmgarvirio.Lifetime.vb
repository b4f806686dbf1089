Imports WMPLib
Imports System.Text

Partial Public Class frmgarvirio
    Inherits System.Windows.Forms.Form
    Implements IWMPCdrom

    'Used with INI stuff

    Dim _dragPending As Boolean = False
    Public mySelectedNode As New TreeNode
    Public TabCloseZoneSize As New SizeF
    ''' <summary>
    ''' Holds 500 characters; nSize passed with it must not exceed that, and longer INI values come
    ''' back truncated.
    ''' </summary>
    Private _iniBuffer As StringBuilder = New StringBuilder(500)

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponents()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are touched only on an explicit Dispose, never from the finalizer.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
