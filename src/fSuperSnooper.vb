' Declares the controls of a Windows Forms window as fields: player labels, a panel of numbered
' labels, an event list box with add, edit and delete buttons, picture boxes, a check box, a
' tooltip and more buttons. It also holds two private fields for form state. WithEvents lets
' handler methods in the class's other partial parts bind to these controls through Handles
' clauses.
Imports System.Data.SQLite

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fSuperSnooper
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Two groups of five player labels, MF and FW, each numbered 1 to 5 and declared from 5 down.
    ''' </summary>
    Friend WithEvents labMFPlayer5 As Label
    Friend WithEvents labMFPlayer4 As Label
    Friend WithEvents labMFPlayer3 As Label
    Friend WithEvents labMFPlayer2 As Label
    Friend WithEvents labMFPlayer1 As Label
    Friend WithEvents labFWPlayer5 As Label
    Friend WithEvents labFWPlayer4 As Label
    Friend WithEvents labFWPlayer3 As Label
    Friend WithEvents labFWPlayer2 As Label
    Friend WithEvents labFWPlayer1 As Label
    Friend WithEvents labDFNo1 As Label
    Friend WithEvents labDFUpdate1 As Label
    Friend WithEvents labDFLastSeen1 As Label
    Friend WithEvents labDFPlayer1 As Label
    Friend WithEvents panDF1 As Panel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdDeleteEvent As Button
    Friend WithEvents cmdEditEvent As Button
    Friend WithEvents cmdAddEvent As Button
    Friend WithEvents lstEvents As ListBox
    Friend WithEvents picEdit As PictureBox
    Friend WithEvents picAdd As PictureBox
    Friend WithEvents picTrash As PictureBox
    Friend WithEvents labInstructions As Label
    Friend WithEvents labCurrent As Label
    Friend WithEvents picHelp As PictureBox
    Friend WithEvents chkThisSeason As CheckBox
    Friend WithEvents labNotes As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents labManager As Label
    Friend WithEvents cmdNotes As Button
    Friend WithEvents cmdPurge As Button
    Friend WithEvents picDeleteTeam As PictureBox

    ''' <summary>
    ''' Class-level Dim makes this field Private, and it stays Nothing until assigned.
    ''' </summary>
    Dim sCurrentPlayer As String
    ''' <summary>
    ''' Like the field above, this Panel reference is Nothing until some code sets it.
    ''' </summary>
    Dim panLast As Panel
End Class
