''' <summary>
''' Combines a NumericUpDown, a TextBox laid over it and a unit Label into one spin control whose
''' limits can optionally wrap around. The NumericUpDown holds the value and supplies the spin
''' buttons, while the TextBox shows and accepts text. Typing, spinning and property setters all end
''' in NumericUpDown1_ValueChanged, which applies wrapping, reformats the text and raises
''' ValueChanged. The isUpdating flag makes handlers triggered by the code's own writes to the inner
''' controls return at once, so each change is processed a single time.
''' </summary>
Public Class UnitNumericUpDown

#Region "Variables"
    Private isUpdating As Boolean = False
    Private isExtendRange As Boolean = False
    ''' <summary>
    ''' Holds the user-facing limits, kept here because the inner control's Minimum and Maximum may
    ''' be widened beyond them.
    ''' </summary>
    Private maxValue As Decimal = 65536
    Private minValue As Decimal = -65536
#End Region

#Region "Events"
    Friend Delegate Sub ValueChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Raised at the end of every NumericUpDown1_ValueChanged pass, including calls from setters
    ''' that pass Nothing, so e may be Nothing and the value may be unchanged.
    ''' </summary>
    Friend Event ValueChanged As ValueChangedHandler
#End Region

    Public Sub New()

        InitializeComponent()

        AdjustLayout()

    End Sub

#Region "Prorerties"
    <System.ComponentModel.Category("Format")> _
    <System.ComponentModel.Bindable(True)> _
    <System.ComponentModel.DefaultValue("")> _
    Public Property UnitText() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal value As String)
            Label1.Text = value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <System.ComponentModel.DefaultValue(0)> _
    <System.ComponentModel.Bindable(True)> _
    Public Property DecimalPlaces() As Integer
        Get
            Return NumericUpDown1.DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            isUpdating = True
            NumericUpDown1.DecimalPlaces = value
            isUpdating = False
            TextBox1_Validated(Nothing, Nothing)
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <System.ComponentModel.DefaultValue(False)> _
    <System.ComponentModel.Bindable(True)> _
    Public Property ExtendRange() As Boolean
        Get
            Return isExtendRange
        End Get
        Set(ByVal value As Boolean)
            ' Reassigning the limits recomputes the inner Minimum and Maximum with or without the
            ' two-increment margin.
            isExtendRange = value
            MaximumValue = maxValue
            MinimumValue = minValue
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <System.ComponentModel.DefaultValue(1)> _
    <System.ComponentModel.Bindable(True)> _
    Public Property Increment() As Decimal
        Get
            Return NumericUpDown1.Increment
        End Get
        Set(ByVal value As Decimal)
            ' The margin is counted in increments, so a new increment needs the widened limits
            ' recomputed.
            NumericUpDown1.Increment = value
            If ExtendRange = True Then
                MaximumValue = maxValue
                MinimumValue = minValue
            End If
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <System.ComponentModel.DefaultValue(65536)> _
    <System.ComponentModel.Bindable(True)> _
    Public Property MaximumValue() As Decimal
        Get
            Return maxValue
        End Get
        Set(ByVal value As Decimal)
            maxValue = value
            isUpdating = True
            If ExtendRange = True Then
                ' With maximum 10 and increment 3, the inner Maximum becomes 16, so a spin up from
                ' 9 can land on 12 and then be wrapped.
                NumericUpDown1.Maximum = maxValue + NumericUpDown1.Increment * 2
            Else
                NumericUpDown1.Maximum = maxValue
            End If
            isUpdating = False
            ' Re-runs wrapping and formatting, because moving Maximum or Minimum can constrain the
            ' inner value while the flag hides that change.
            NumericUpDown1_ValueChanged(Nothing, Nothing)
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    <System.ComponentModel.DefaultValue(-65536)> _
    <System.ComponentModel.Bindable(True)> _
    Public Property MinimumValue() As Decimal
        Get
            Return minValue
        End Get
        Set(ByVal value As Decimal)
            minValue = value
            isUpdating = True
            If ExtendRange = True Then
                NumericUpDown1.Minimum = minValue - NumericUpDown1.Increment * 2
            Else
                NumericUpDown1.Minimum = minValue
            End If
            isUpdating = False
            NumericUpDown1_ValueChanged(Nothing, Nothing)
        End Set
    End Property


    <System.ComponentModel.Category("Appearance")> _
    <System.ComponentModel.DefaultValue(0)> _
    <System.ComponentModel.Bindable(True)> _
    Public Property Value() As Decimal
        Get
            Return NumericUpDown1.Value
        End Get
        Set(ByVal value As Decimal)
            isUpdating = True
            ' Finally clears the flag even when the inner control throws for a value outside its
            ' Minimum–Maximum. That exception then reaches the caller and skips the lines below.
            Try
                NumericUpDown1.Value = value
            Finally
                isUpdating = False
            End Try
            NumericUpDown1_ValueChanged(Nothing, Nothing)
            AdjustLayout()
        End Set
    End Property

#End Region

#Region "Controls Functions"
    Private Sub TextBox1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Validated
        If isUpdating = True Then Exit Sub

        isUpdating = True
        Try
            ' Val reads the leading number and yields 0 for non-numeric text. An out-of-range
            ' value throws and is ignored, keeping the old value, and the call below then rewrites
            ' the text from that value.
            NumericUpDown1.Value = Val(TextBox1.Text)
        Catch ex As Exception

        End Try
        isUpdating = False
        NumericUpDown1_ValueChanged(Nothing, Nothing)
    End Sub

    Private Sub NumericUpDown1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.GotFocus

        ' Moves focus to the overlaid text box so keyboard input goes there.
        TextBox1.Select()

    End Sub
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged

        If isUpdating = True Then Exit Sub

        ' Wrapping, traced with minimum 0, maximum 10 and increment 3: a spin up from 9 gives 12,
        ' which is above 10, so the value becomes 0. A spin down from 0 gives -3, which is below
        ' 0, so it becomes RoundDownToStep(10, 3) = 9.
        If ExtendRange = True Then

            isUpdating = True

            If NumericUpDown1.Value > maxValue Then
                NumericUpDown1.Value = minValue
            End If
            If NumericUpDown1.Value < minValue Then
                NumericUpDown1.Value = GeometryHelper.RoundDownToStep(CDbl(maxValue), CDbl(Increment))
            End If

            isUpdating = False
        End If

        isUpdating = True

        ' Builds a fixed format from DecimalPlaces, so 2 gives "0.00" and shows 3.5 as 3.50, while
        ' 0 gives "0".
        TextBox1.Text = NumericUpDown1.Value.ToString("0" & IIf(NumericUpDown1.DecimalPlaces = 0, "", "." & New String("0"c, NumericUpDown1.DecimalPlaces)).ToString)

        isUpdating = False


        RaiseEvent ValueChanged(Me, e)

    End Sub

    Private Sub UnitNumericUpDown_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        NumericUpDown1.Enabled = Me.Enabled
        TextBox1.Enabled = Me.Enabled
        Label1.Enabled = Me.Enabled

        If Me.Enabled = True Then
            TextBox1.BackColor = SystemColors.Window
            Label1.BackColor = SystemColors.Window
            TextBox1.ForeColor = SystemColors.WindowText
        Else
            TextBox1.BackColor = SystemColors.Control
            Label1.BackColor = SystemColors.Control
            TextBox1.ForeColor = SystemColors.GrayText
        End If

    End Sub

    Private Sub UnitNumericUpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Height = NumericUpDown1.Height
    End Sub

Private Sub AdjustLayout()

        ' Centres the text box vertically over the inner control and leaves 17 pixels, the label
        ' and a 1-pixel gap on its right. An inner width of 100 and a label width of 20 give a box
        ' 62 wide, and the label then starts at 64.
        TextBox1.Location = New Point(1, (NumericUpDown1.Height - TextBox1.Height) / 2)
        TextBox1.Width = NumericUpDown1.Width - 17 - Label1.Width - 1

        Label1.Left = TextBox1.Right + 1
    End Sub

#End Region

End Class
