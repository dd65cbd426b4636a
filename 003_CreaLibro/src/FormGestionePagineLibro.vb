' Windows Forms dialog that holds editing state for a book: the name passed in, a modified flag,
' foreground and background colours, a sound object, and paste data. It also declares two user32
' icon functions and disposes its designer component container.
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormGestionePagineLibro
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the partial class attach to these buttons.
    ''' </summary>
    Friend WithEvents ButtonColoreSfondoTesto As System.Windows.Forms.Button
    Friend WithEvents ButtonImportaVideo As System.Windows.Forms.Button
    Friend WithEvents ButtonRiproduciVideo As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminaVideo As System.Windows.Forms.Button
    Friend WithEvents ButtonInterrompSuono As System.Windows.Forms.Button
    Friend WithEvents ButtonRiproduciAudio As System.Windows.Forms.Button
    Friend WithEvents ButtonImportaAudio As System.Windows.Forms.Button
    Friend WithEvents ButtoneEliminaAudio As System.Windows.Forms.Button

    ''' <summary>
    ''' Public so a caller can set it before showing the form.
    ''' </summary>
    Public LibroDaModificare As String = ""
    Private PagineLibroModificate As Boolean = False

    Private ColoreForeground As Color = Color.Black
    Private ColoreBackground As Color = Color.White
    Private Suono As New ControlliBririvex.Suoni

    Private StileTestoSelezionato As StileSelezione
    Private NomeImmagineInLavoro As String = ""

    Private HandlePerIncollare As Integer = 0
    Private NomeImmagineDaIncollare As String = ""

    'Funzione di creazione dell'icona
    <DllImport("user32.dll", EntryPoint:="CreateIconIndirect")> _
    Public Shared Function Icona(ByRef icon As IconInfo) As IntPtr
    End Function

    ''' <summary>
    ''' pIconInfo is ByRef so GetIconInfo can fill the structure; it returns False on failure.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetIconInfo")> _
    Public Shared Function InfoIcona(ByVal hIcon As IntPtr, ByRef pIconInfo As IconInfo) As Boolean
    End Function

    ''' <summary>
    ''' InitializeComponent must run first so every control exists before use.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing components throws.
        Try
            ' A False disposing leaves managed components untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
