' Declares the fields of a form that lays out fifteen numbered rows of entry controls: a text box
' for consignment, quantity, date in and date out, and a drop-down for substance, hazard and
' regulations. It also holds seven labels, up and down buttons, a finished button, and page setup
' and save dialogs. The constructor builds the controls through InitializeComponent. Dispose
' releases the component container before handing off to the base form. Each control field is
' WithEvents, so a Handles clause elsewhere in the partial class can bind to it, and replacing a
' field's control moves those handlers to the new instance.
Partial Public Class SiteForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The seven labels share one numbering scheme, separate from the rows, so Label3 has no tie to
    ''' row 3.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The page setup dialog and the save dialog appear only as fields here; how they are shown and
    ''' what they act on is not part of this code.
    ''' </summary>
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' The up and down buttons are plain fields, and StartRow is the only other state declared here
    ''' that could hold a position among the rows.
    ''' </summary>
    Friend WithEvents UpArrow As System.Windows.Forms.Button
    Friend WithEvents DownArrow As System.Windows.Forms.Button
    ''' <summary>
    ''' Within each column the fields are declared out of number order, but each column covers 1
    ''' through 15 with no gaps or repeats; any code that builds a name such as "Consignment" &amp;
    ''' n must stay within that range.
    ''' </summary>
    Friend WithEvents Consignment1 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment2 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment4 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment3 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment8 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment7 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment6 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment5 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment9 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment10 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment15 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment14 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment13 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment12 As System.Windows.Forms.TextBox
    Friend WithEvents Consignment11 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Substance, Hazard and Regulations are ComboBoxes while the other columns are TextBoxes, so
    ''' code that walks a row must read Text or a selection depending on the column.
    ''' </summary>
    Friend WithEvents Substance1 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance2 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance4 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance3 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance5 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance10 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance9 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance8 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance7 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance6 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance15 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance14 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance13 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance12 As System.Windows.Forms.ComboBox
    Friend WithEvents Substance11 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Quantity fields are TextBoxes, so their contents are strings, and any numeric use needs its
    ''' own parsing of empty or non-numeric input.
    ''' </summary>
    Friend WithEvents Quantity1 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity2 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity4 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity3 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity8 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity7 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity6 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity5 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity9 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity10 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity15 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity14 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity13 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity12 As System.Windows.Forms.TextBox
    Friend WithEvents Quantity11 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The finished button is the only button here apart from the two arrows.
    ''' </summary>
    Friend WithEvents FinishedButton As System.Windows.Forms.Button
    ''' <summary>
    ''' The date fields are TextBoxes rather than date pickers, so a date is whatever text was typed
    ''' and is not checked by the control itself.
    ''' </summary>
    Friend WithEvents DateIn1 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut1 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut2 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn2 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut4 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn4 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut3 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn3 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut8 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn8 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut7 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn7 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut6 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn6 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut5 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn5 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut9 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn9 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut10 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn10 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut15 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn15 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut14 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn14 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut13 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn13 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut12 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn12 As System.Windows.Forms.TextBox
    Friend WithEvents DateOut11 As System.Windows.Forms.TextBox
    Friend WithEvents DateIn11 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The Hazard fields follow the same 1 to 15 row numbering as the other columns, although their
    ''' declarations run out of order.
    ''' </summary>
    Friend WithEvents Hazard1 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard2 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard3 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard4 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard5 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard6 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard7 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard14 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard13 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard12 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard11 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard10 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard9 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard8 As System.Windows.Forms.ComboBox
    Friend WithEvents Hazard15 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This save dialog is declared among the Hazard and Regulations fields, but it plays no part
    ''' in the rows.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Regulations completes the seventh per-row column, so each of the fifteen rows has seven
    ''' controls, 105 row controls in all.
    ''' </summary>
    Friend WithEvents Regulations1 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations2 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations4 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations3 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations5 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations10 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations9 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations8 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations7 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations6 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations15 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations14 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations13 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations12 As System.Windows.Forms.ComboBox
    Friend WithEvents Regulations11 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Holds the non-visual components that must be disposed with the form, and is Nothing if none
    ''' were added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' As an Integer field, StartRow is 0 until some code assigns it.
    ''' </summary>
    Private StartRow As Integer

    ''' <summary>
    ''' Until InitializeComponent runs, every control field above is Nothing, so no member may touch
    ''' a control before this call completes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Disposing is True when Dispose is called explicitly and False from the finalizer, when
    ''' managed objects may already be gone.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check covers a form with no container components. The disposing check keeps
        ' finalizer runs from touching other managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not the branch above did, so the base Form always releases its handle
        ' and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
