' A modal dialog for editing a Janus timeline's display settings: week numbers, duration bar,
' labels and their maximum length, and the upper-scale, lower-scale and item fonts. ShowDialog
' loads the timeline's values into the controls and font copies, shows the form, and calls
' SaveValues only when the result is OK. The three font properties each own one working font. They
' dispose the previous font when it is replaced and refresh a preview text box through
' ChangeTextBox.
Imports Janus.Windows.TimeLine

Partial Public Class frmTimeLineSettings
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set by ShowDialog and read by SaveValues, so SaveValues depends on ShowDialog having run
    ''' first.
    ''' </summary>
    Private mTimeLine As Janus.Windows.TimeLine.TimeLine

    ''' <summary>
    ''' Working fonts that belong to this form until SaveValues passes them to the timeline.
    ''' </summary>
    Private upperFont As Font = Nothing
    Private lowerFont As Font = Nothing
    Private itemFont As Font = Nothing

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Overloads Function ShowDialog(ByVal timeLine As Janus.Windows.TimeLine.TimeLine) As System.Windows.Forms.DialogResult
        mTimeLine = timeLine

        Me.chbWeekNumbers.Checked = timeLine.ShowWeekNumbers
        Me.chbShowDuration.Checked = timeLine.ShowItemsDurationBar
        Me.chbShowLabel.Checked = timeLine.ShowLabel

        ' Clones let the property setters dispose or replace fonts without touching the timeline's
        ' fonts before the user confirms.
        Me.UpperScaleFont = CType(timeLine.UpperScaleFont.Clone, Font)
        Me.LowerScaleFont = CType(timeLine.LowerScaleFont.Clone, Font)
        Me.ItemsFont = CType(timeLine.Font.Clone, Font)

        Me.IntegerUpDown1.Value = timeLine.MaximumLabelLength

        ' Blocks until the form closes; nothing is written back on any result other than OK.
        Me.ShowDialog()
        If Me.DialogResult = DialogResult.OK Then
            SaveValues()
        End If
        Return Me.DialogResult
    End Function

    Private Sub SaveValues()
        mTimeLine.ShowWeekNumbers = Me.chbWeekNumbers.Checked
        mTimeLine.ShowLabel = Me.chbShowLabel.Checked
        mTimeLine.ShowItemsDurationBar = Me.chbShowDuration.Checked

        ' Hands over the working font instances themselves rather than copies.
        mTimeLine.UpperScaleFont = Me.UpperScaleFont
        mTimeLine.LowerScaleFont = Me.LowerScaleFont
        mTimeLine.MaximumLabelLength = Me.IntegerUpDown1.Value

        mTimeLine.Font = Me.ItemsFont
    End Sub

    Private Sub ChangeTextBox(ByVal textBox As TextBox, ByVal font As Font)
        ' For example, a 12-point font shows "12 pt. " followed by its family name.
        textBox.Text = font.Size.ToString & " pt. " & font.FontFamily.Name

        ' Keeps the box's own size, so only the family and style are previewed and the box does
        ' not resize.
        Dim newFont As Font = New Font(font.FontFamily, textBox.Font.Size, font.Style)
        Dim oldFont As Font = textBox.Font
        textBox.Font = newFont
        ' The first font is the one the box inherits from its parent, which stays in use.
        If Not oldFont Is textBox.Parent.Font Then oldFont.Dispose()
    End Sub

    Private Property UpperScaleFont() As Font
        Get
            Return upperFont
        End Get
        Set(ByVal Value As Font)
            ' Font.Equals compares values. A different instance that is equal to the current font
            ' is ignored, leaving the field and preview unchanged.
            If upperFont Is Nothing OrElse (Not upperFont.Equals(Value)) Then

                If Not (upperFont Is Nothing) Then
                    upperFont.Dispose()
                    upperFont = Nothing
                End If

                upperFont = Value

                ChangeTextBox(Me.txtUpperFont, upperFont)
            End If
        End Set
    End Property

    Private Property LowerScaleFont() As Font
        Get
            Return lowerFont
        End Get
        Set(ByVal Value As Font)
            If lowerFont Is Nothing OrElse (Not lowerFont.Equals(Value)) Then

                If Not (lowerFont Is Nothing) Then
                    lowerFont.Dispose()
                    lowerFont = Nothing
                End If

                lowerFont = Value

                ChangeTextBox(Me.txtLowerFont, lowerFont)
            End If
        End Set
    End Property

    Private Property ItemsFont() As Font
        Get
            Return itemFont
        End Get
        Set(ByVal Value As Font)
            If itemFont Is Nothing OrElse (Not itemFont.Equals(Value)) Then

                If Not (itemFont Is Nothing) Then
                    itemFont.Dispose()
                    itemFont = Nothing
                End If

                itemFont = Value

                ChangeTextBox(Me.txtItemsFont, itemFont)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Closes without saving; ShowDialog writes settings only when DialogResult is OK.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnUpperFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpperFont.Click
        ' Seeds the font picker with the current working font so it opens on that selection.
        Me.fontDialog1.Font = UpperScaleFont
        If Me.fontDialog1.ShowDialog() = DialogResult.OK Then
            UpperScaleFont = fontDialog1.Font
        End If
    End Sub

    Private Sub btnLowerFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLowerFont.Click
        Me.fontDialog1.Font = LowerScaleFont
        If Me.fontDialog1.ShowDialog() = DialogResult.OK Then
            LowerScaleFont = fontDialog1.Font
        End If
    End Sub

    Private Sub btnItemFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemFont.Click
        Me.fontDialog1.Font = ItemsFont
        If Me.fontDialog1.ShowDialog() = DialogResult.OK Then
            ItemsFont = fontDialog1.Font
        End If
    End Sub

    ''' <summary>
    ''' Saving happens in ShowDialog after the form closes, not in this handler.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Close()
    End Sub

End Class
