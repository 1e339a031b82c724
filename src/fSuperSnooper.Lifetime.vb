Partial Public Class fSuperSnooper
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim GKs As New List(Of Players) 'Stores the players marked as goalkeepers  
    Dim DFs As New List(Of Players) 'Stores the players marked as defenders   
    Dim MFs As New List(Of Players) 'Stores the players marked as midfielders 
    Dim FWs As New List(Of Players) 'Stores the players marked as forwards 

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose, not when called from the
            ' finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
