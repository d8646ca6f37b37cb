Imports System.Text.RegularExpressions

''' <summary>
''' Form to test .NET regular expressions.
''' </summary>
Public Class frmTestRE

    '''--------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Initializes a new instance of the <see cref="frmTestRE" /> class.
    ''' </summary>
    '''--------------------------------------------------------------------------------------------
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    '''--------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Click event of the Test button.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    '''--------------------------------------------------------------------------------------------
    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click

        ' Shows "True" or "False" from Boolean.ToString. An empty pattern matches any text, so it
        ' reports True. A pattern that fails to parse makes IsMatch throw ArgumentException.
        Try
            Me.txtResult.Text = Regex.IsMatch( _
                            Me.txtTestString.Text, _
                            Me.txtRE.Text).ToString
        Catch ex As ArgumentException
            Me.txtResult.Text = ex.Message
        End Try

    End Sub

    '''--------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Click event of the Replace button.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    '''--------------------------------------------------------------------------------------------
    Private Sub cmdReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReplace.Click

        ' In the replacement text, $1 or ${name} inserts a captured group and $$ gives a literal
        ' $. If nothing matches, the text comes back unchanged. An empty pattern matches at every
        ' position, so "ab" with replacement "-" gives "-a-b-".
        Try
            Me.txtResult.Text = Regex.Replace( _
                Me.txtTestString.Text, _
                Me.txtRE.Text, _
                Me.txtReplaceString.Text)
        Catch ex As ArgumentException
            Me.txtResult.Text = ex.Message
        End Try

    End Sub

    '''--------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Handles the Click event of the Close button.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    '''--------------------------------------------------------------------------------------------
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        ' Close the form.
        Me.Close()

    End Sub
End Class
