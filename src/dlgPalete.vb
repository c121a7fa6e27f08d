Option Strict Off
Option Explicit On
''' <summary>
''' The colour palette. The caller sets intWhichColor and shows it; OK puts the chosen colour into
''' the BackColor of that caller's swatch, which the caller then reads with HexColor. Cancel
''' changes nothing.
''' </summary>
Friend Class dlgPalete
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 0 dlgFont.picColor, 1 to 3 frmTanafuda's heading, line and border colours, 4 and 5 frmDaicyo's
    ''' line and background colours, 6 frmNefuda's border colour.
    ''' </summary>
    Private Function Target() As Control
        Select Case intWhichColor
            Case 0 : Target = dlgFont.picColor
            Case 1 : Target = frmTanafuda.PicColorH
            Case 2 : Target = frmTanafuda.PicColorLine
            Case 3 : Target = frmTanafuda.picBorderColor
            Case 4 : Target = frmDaicyo.picLineColor
            Case 5 : Target = frmDaicyo.picBackColor
            Case 6 : Target = frmNefuda.lblCBorderColor
            Case Else : Target = Nothing
        End Select
    End Function

    Private Sub dlgPalete_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim r, g, b As Integer
        Dim lbl As Label

        ' 4 x 4 x 4 levels of red, green and blue.
        If FlowLayoutPanel1.Controls.Count = 0 Then
            For r = 0 To 255 Step 85
                For g = 0 To 255 Step 85
                    For b = 0 To 255 Step 85
                        lbl = New Label
                        lbl.BackColor = Color.FromArgb(r, g, b)
                        lbl.BorderStyle = BorderStyle.FixedSingle
                        lbl.Size = New Size(20, 20)
                        lbl.Margin = New Padding(1)
                        AddHandler lbl.Click, AddressOf Swatch_Click
                        FlowLayoutPanel1.Controls.Add(lbl)
                    Next
                Next
            Next
        End If
        If Target() IsNot Nothing Then picSelected.BackColor = Target().BackColor
    End Sub

    Private Sub Swatch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        picSelected.BackColor = CType(eventSender, Label).BackColor
    End Sub

    Private Sub OK_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK_Button.Click
        Dim c As Color = picSelected.BackColor
        If Target() IsNot Nothing Then Target().BackColor = Color.FromArgb(c.R, c.G, c.B)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
End Class
