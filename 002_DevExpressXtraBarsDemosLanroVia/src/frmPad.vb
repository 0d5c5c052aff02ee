Imports System
Imports System.IO
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.ComponentModel

Public Class frmPad

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Flag for modified changes
    Private _modified As Boolean = False
    'Flag for new document
    Private _newDocument As Boolean = True
    'Document name (filename)
    Private _docName As String = ""

    'Underlying text of form
    Public ReadOnly Property RTBMain() As System.Windows.Forms.RichTextBox
        Get
            Return richTextBox1
        End Get
    End Property

    'Document name (used in the titles and file dialogs)
    Public Property DocName() As String
        Get
            Return _docName
        End Get
        Set(ByVal value As String)
            _docName = value
            Me.Text = DocName
        End Set
    End Property

    'Flag for modified changes with additional notification of the MainForm
    Public Property Modified() As Boolean
        Get
            Return _modified
        End Get
        Set(ByVal value As Boolean)
            ' Only a real change updates the title and tells the MDI parent, which must be a
            ' frmMain or DirectCast throws.
            If value <> _modified Then
                _modified = value
                If Modified Then
                    Me.Text = DocName & "*"
                Else
                    Me.Text = DocName
                End If
                If Me.MdiParent IsNot Nothing Then
                    DirectCast(Me.MdiParent, frmMain).UpdateText()
                End If
            End If
        End Set
    End Property


    'Flag for new document
    Public ReadOnly Property NewDocument() As Boolean
        Get
            Return _newDocument
        End Get
    End Property

    ' Loads document (fileName)
    Public Sub LoadDocument(ByVal fileName As String)
        ' This is set before loading, so if LoadFile throws, NewDocument is already False while
        ' DocName keeps the old name. Modified is left as it was.
        _newDocument = False
        RTBMain.LoadFile(fileName)
        DocName = fileName
    End Sub

    ' Saves document as
    Public Sub SaveAs()
        Dim Dlg As New System.Windows.Forms.SaveFileDialog()
        Dlg.Filter = "Rich Text Files (*.rtf)|*.rtf"
        Dlg.Title = "Save As"
        If Dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' State changes only when the user confirms the dialog; cancelling leaves Modified
            ' True.
            RTBMain.SaveFile(Dlg.FileName, System.Windows.Forms.RichTextBoxStreamType.RichText)
            DocName = Dlg.FileName
            _newDocument = False
            Modified = False
        End If
    End Sub


    ' Asks whether to save the changes
    Private Function SaveQuestion() As Boolean
        ' Returns False for Cancel, and for Yes when the Save As dialog is then cancelled.
        If Modified Then
            Select Case DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save the changes you made to " & DocName & "?", "SimplePad Question", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    SaveAs()
                    Return Not Modified
                Case DialogResult.No
                Case DialogResult.Cancel
                    Return False
            End Select
        End If
        Return True
    End Function

    ' check whether document was modified before closing it
    Private Sub frmPad_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing stops when the user picks Cancel, or Yes and then cancels the Save As dialog.
        e.Cancel = Not SaveQuestion()
    End Sub

    ' support for the context menu
    Private Sub richTextBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles richTextBox1.MouseUp
        ' This is a bitwise test on the button flags; the popup is shown only for right clicks
        ' inside the text box.
        If (e.Button And MouseButtons.Right) <> 0 Then
            If RTBMain.ClientRectangle.Contains(e.X, e.Y) Then
                RaiseShowPopupMenu()
            End If
        End If
    End Sub

    ' event ShowPopupMenu 
    Public Event ShowPopupMenu As EventHandler
    Private Sub RaiseShowPopupMenu()
        ' Raised only when a handler is attached; the sender is the text box, not the form.
        If ShowPopupMenuEvent IsNot Nothing Then
            RaiseEvent ShowPopupMenu(RTBMain, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub frmPad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub richTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles richTextBox1.TextChanged

    End Sub
End Class
