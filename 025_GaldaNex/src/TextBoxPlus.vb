' Extends the WinForms TextBox into a field that checks and reformats its text as plain text, a
' number, a percentage, a date or date-time, an existing folder or an existing file. The Text and
' Value setters, UpdateText and the Validating event put the candidate in m_TempText and call
' ContrôleDatas, which dispatches through CtrlValidation to the conversion helpers. These leave
' the parsed result in m_Value, the display form in m_TempText and the verdict in m_DataValide. On
' failure m_ErrorType selects a fallback in OnError, and ErrorOnValidate lets the host react.
' GotFocus snapshots the text and value that Esc and a cancelled validation restore.
Option Compare Text
Option Explicit On
Option Strict On
Imports System.IO
Imports System.ComponentModel

''' <summary>
''' DefaultEvent makes Validated the handler the designer creates on double-click. ToolboxBitmap
''' loads the toolbox icon from an embedded resource named TextBoxPlus beside this type.
''' </summary>
<System.ComponentModel.DefaultEvent("Validated"), System.Drawing.ToolboxBitmap(GetType(TextBoxPlus), "TextBoxPlus")>
Public Class TextBoxPlus
    Inherits System.Windows.Forms.TextBox
    ''' <summary>
    ''' Window message numbers are kept as decimal text because ProcessKeyEventArgs compares them
    ''' with m.Msg.ToString: 256 is WM_KEYDOWN and 258 is WM_CHAR.
    ''' </summary>
    Const WM_KEYDOWN As String = "256"
    Const WM_CHAR As String = "258"
    Const WM_KEYUP As String = "257"
    Const WM_SYSKEYDOWN As String = "260"
    Const WM_SYSKEYUP As String = "261"
    ''' <summary>
    ''' The P standard format multiplies by 100 and appends the culture's percent sign, so 0.25 is
    ''' shown as roughly "25.00 %".
    ''' </summary>
    Const FM_Percent As String = "{0:P}"
    ''' <summary>
    ''' Becomes True only once the window handle exists. Until then, designer edits skip the
    ''' revalidation in Format and CustomNumFormat, and UpdateText raises no ErrorOnValidate.
    ''' </summary>
    Private m_Initialized As Boolean

    Private m_EnterBackColor As Color
    ''' <summary>
    ''' Colours are captured on GotFocus and put back on LostFocus. m_HldBackColor is also the
    ''' colour EnabledReadOnly restores when the box is enabled and editable.
    ''' </summary>
    Private m_HldBackColor As Color
    Private m_EnterForeColor As Color
    Private m_HldForeColor As Color
    Private m_EnabledBackColor As Color
    Private m_ReadOnlyBackColor As Color


    Private m_KeyCtrlFocus As Boolean
    Private m_KeyCtrlMlReturn As Boolean
    Private m_KeyCtrlF2 As Boolean
    Private m_KeyCtrlESC As Boolean

    ''' <summary>
    ''' Kinds of failure recorded in m_ErrorType; OnError picks a replacement text for each one. The
    ''' aliases are equal values, so ERR_NUM_INT and ERR_NUM_DOUBLE cannot be told apart from
    ''' ErrNumeric.
    ''' </summary>
    Public Enum ErrorType
        ErrNone
        ErrFormat
        ErrNumeric
        ErrDate
        ErrPercent
        ErrEmpty
        ErrFolder
        ErrFile
        ' Other spellings used by the designers of other parts
        ERR_VIDE = ErrEmpty : ERR_NUM = ErrNumeric : ERR_NUM_INT = ErrNumeric : ERR_NUM_DOUBLE = ErrNumeric : ERR_NUM_DECIMAL = ErrNumeric : ERR_DATE = ErrDate : ERR_FOLDER_EXIST = ErrFolder : ERR_FILE_EXIST = ErrFile
    End Enum
    ''' <summary>
    ''' Each alias takes the value of the member it names. PERCENT therefore selects the numeric
    ''' branch, not FmPercent, and the many numeric spellings split between FmCustom and FmNumeric.
    ''' </summary>
    Public Enum FormatType
        FmText
        FmCustom
        FmNumeric
        FmDate
        FmDateTime
        FmPercent
        FmFolder
        FmFile
        ' Other spellings used by the designers of other parts
        None = FmText : PERCENT = FmNumeric : FOLDER = FmFolder
        cmAff = FmCustom : Custom = FmCustom : FormatNum = FmCustom : NUM = FmCustom : NumDecimal = FmCustom
        RealNumber = FmCustom : WithDecimals = FmCustom
        ClassicNum = FmNumeric : Cust = FmNumeric : DecimalNumber = FmNumeric : FloatingNumber = FmNumeric : Num_CustomText = FmNumeric : NumberFormat = FmNumeric : NumDecimax = FmNumeric : Number = FmNumeric : NumbType = FmNumeric : NumericOnly = FmNumeric : TypeNumerique = FmNumeric : EnterLeave = FmNumeric
    End Enum
    ''' <summary>
    ''' The aliases collapse to five values. NtGeneral and NtDouble share one conversion path in
    ''' NumFormat, so for example Auto and Real behave alike.
    ''' </summary>
    Public Enum NumType
        NtGeneral
        NtSingle
        NtDouble
        NtDecimal
        NtInt
        ' Other spellings used by the designers of other parts
        NoneType = NtGeneral : NONE = NtGeneral : Automatic = NtGeneral : Auto = NtGeneral : Any = NtGeneral : Text = NtGeneral : Standard = NtGeneral : Numeric = NtGeneral : NONnuméric = NtGeneral
        Simple = NtSingle : [Single] = NtSingle : TypeLong = NtInt : Entier = NtInt : [Integer] = NtInt
        NumDouble = NtDouble : Real = NtDouble : [DOUBLE] = NtDouble : DoubleType = NtDouble : Reel = NtDouble : Doub = NtDouble : Doublef = NtDouble : NumberDouble = NtDouble
        PositifValue = NtDouble : PositiveR = NtDouble : PositiveOnly = NtDouble : DoublePositif = NtDouble
    End Enum
    Private m_FormatType As FormatType
    Private m_FormatNumType As NumType
    Private m_CustomNum As String
    Private m_DecRound As Integer
    ''' <summary>
    ''' Verdict of the last check, written by ContrôleDatas and CtrlValidation and read right after
    ''' each call. It is also passed ByRef to ErrorOnValidate, so a handler can flip it.
    ''' </summary>
    Private m_DataValide As Boolean
    Private m_UndoText As Boolean
    ''' <summary>
    ''' Last accepted text. It is set on GotFocus and after a valid Text assignment, and it is
    ''' restored on Esc, on a cancelled or skipped validation, and by the Text setter after a
    ''' failure.
    ''' </summary>
    Private m_HoldText As String
    ''' <summary>
    ''' Working buffer shared by the validation helpers. Callers load the candidate here, the
    ''' helpers replace it with the formatted display form, and callers copy it into MyBase.Text.
    ''' </summary>
    Private m_TempText As String
    ''' <summary>
    ''' Parsed result: an Int32, Decimal, Single or Double for numbers, a fraction for percentages,
    ''' a formatted string for dates, and the full path for folders and files.
    ''' </summary>
    Private m_Value As Object
    ''' <summary>
    ''' Filtered numeric string left by IsNumeric on success; the ConvTo functions and the percent
    ''' branch read it.
    ''' </summary>
    Private m_NumValue As Object
    Private m_HoldValue As Object
    Private m_EmptyValide As Boolean
    Private m_ErrorType As ErrorType

    ''' <summary>
    ''' Base folder for relative file names; ExistFile uses it only when m_UseFolder is also True.
    ''' </summary>
    Private m_FileFolder As String
    Private m_UseFolder As Boolean
    Private m_SpecialFolder As Environment.SpecialFolder
    Private m_UseSpecialFolder As Boolean
    Private m_FullFilePath As String

    ''' <summary>
    ''' The prefix is the real base path, and the prefix name is the shorter form shown to the user;
    ''' see ExistFolder and RecomposeDossier.
    ''' </summary>
    Private m_PrefixFolder As String
    Private m_PrefixFolderName As String
    Private m_FullFolderPath As String


    ''' <summary>
    ''' SkipError arrives holding m_DataValide. Only the Validating handler acts on it, and there
    ''' True makes the box revert to the held text instead of keeping focus.
    ''' </summary>
    Event ErrorOnValidate(sender As Object, ErrorType As ErrorType, ErrorValue As String, ByRef SkipError As Boolean)
    Event OnValidated(sender As Object, e As CancelEventArgs)
    Public Sub New()
        MyBase.New()
        m_Initialized = False
        m_EnterBackColor = Color.Empty
        ' Captured at construction, so EnabledReadOnly has a colour to restore before the first
        ' GotFocus.
        m_HldBackColor = MyBase.BackColor
        m_EnterForeColor = Color.Empty
        m_HldForeColor = MyBase.ForeColor
        m_EnabledBackColor = Color.Empty
        m_ReadOnlyBackColor = Color.Empty
        m_KeyCtrlFocus = True
        m_KeyCtrlMlReturn = True
        m_KeyCtrlF2 = True
        m_KeyCtrlESC = True
        m_FormatNumType = NumType.NtGeneral
        m_CustomNum = ""
        m_DecRound = 2
        m_DataValide = False
        m_UndoText = True
        m_HoldText = ""
        m_TempText = MyBase.Text
        m_EmptyValide = False
        m_ErrorType = ErrorType.ErrNone
        m_FileFolder = ""
        m_UseFolder = False
        m_UseSpecialFolder = False
        m_FullFilePath = ""
        m_PrefixFolder = ""
        m_PrefixFolderName = ""
        m_FullFolderPath = ""
    End Sub

    ''' <summary>
    ''' Every assignment is validated, including those from the designer and from HandleCreated; the
    ''' getter is the base one.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            ' Both branches run the same validation. The designer branch, once the handle exists,
            ' passes True to OnError so a message box explains the rejection.
            If Me.DesignMode And m_Initialized Then
                m_TempText = value
                ' Modified is forced to True so ContrôleDatas converts the value instead of
                ' accepting it unchecked.
                MyBase.Modified = True
                ContrôleDatas()
                If m_DataValide Then
                    MyBase.Text = m_TempText
                    ' The accepted text becomes the held text, so a later failure reverts to it.
                    TextHold = m_TempText
                Else
                    RaiseEvent ErrorOnValidate(Me, m_ErrorType, m_TempText, m_DataValide)
                    ' OnError fills m_TempText with a fallback, but the next line shows
                    ' m_HoldText, the last accepted text.
                    OnError(True)
                    MyBase.Text = m_HoldText
                End If
            Else
                m_TempText = value
                MyBase.Modified = True
                ContrôleDatas()
                If m_DataValide Then
                    MyBase.Text = m_TempText
                    TextHold = m_TempText
                Else
                    RaiseEvent ErrorOnValidate(Me, m_ErrorType, m_TempText, m_DataValide)
                    OnError(False)
                    MyBase.Text = m_HoldText
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' This runs validation again on the current text; folder and file formats check the stored
    ''' full path again, when one applies, instead of the displayed form.
    ''' </summary>
    Public Sub UpdateText()
        Try
            m_TempText = Text
            If m_FormatType = FormatType.FmFolder And m_FullFolderPath <> "" Then m_TempText = m_FullFolderPath
            ' When UseFolder is on and FileFolder is set, the displayed file name is rechecked
            ' against the folder; otherwise the stored full path is rechecked.
            If m_FormatType = FormatType.FmFile And Not (m_UseFolder And m_FileFolder <> "") Then m_TempText = m_FullFilePath
            MyBase.Modified = True
            ContrôleDatas()
            If m_DataValide Then
                MyBase.Text = m_TempText
                m_Value = Value
            Else
                If m_Initialized Then RaiseEvent ErrorOnValidate(Me, m_ErrorType, m_TempText, m_DataValide)
                ' Unlike in the Text setter, a failure here displays OnError's fallback, for
                ' example "0" for a bad number, and stores that text as the value.
                OnError(False)
                MyBase.Text = m_TempText
                m_Value = m_TempText
            End If
        Catch ex As Exception
            ' Any exception from the helpers leaves whatever m_TempText held as both the display
            ' and the value.
            MyBase.Text = m_TempText
            m_Value = m_TempText
        End Try
    End Sub

    <Category("Appearance")>
 <Description("Valeur précèdente")>
 <DefaultValue("")>
    Public Property TextHold() As String
        Get
            Return m_HoldText
        End Get
        Set(value As String)
            m_HoldText = value
        End Set
    End Property
    <Category("Appearance")>
 <Description("Couleur du Texte Enter")>
 <DefaultValue(GetType(Color), "Color.Empty")>
    Public Property EnterForeColor() As Color
        Get
            Return m_EnterForeColor
        End Get
        Set(value As Color)
            m_EnterForeColor = value
        End Set
    End Property

    <Category("Appearance")>
 <Description("Couleur de Fond Enter")>
 <DefaultValue(GetType(Color), "Color.Empty")>
    Public Property EnterBackColor() As Color
        Get
            Return m_EnterBackColor
        End Get
        Set(value As Color)
            m_EnterBackColor = value
        End Set
    End Property
    <Category("Appearance")>
 <Description("Couleur de Fond quand le contrôle est Désactivé")>
 <DefaultValue(GetType(Color), "Color.Empty")>
    Public Property EnabledBackColor() As Color
        Get
            Return m_EnabledBackColor
        End Get
        Set(value As Color)
            m_EnabledBackColor = value
        End Set
    End Property
    <Category("Appearance")>
 <Description("Couleur de Fond quand le contrôle est en lecture seul")>
 <DefaultValue(GetType(Color), "Color.Empty")>
    Public Property ReadOnlyBackColor() As Color
        Get
            Return m_ReadOnlyBackColor
        End Get
        Set(value As Color)
            m_ReadOnlyBackColor = value
            ' Colours are reapplied at once, so the change shows while the box is already
            ' read-only.
            EnabledReadOnly()
        End Set
    End Property


    <Category("Key")>
    <Description("Indique si l'utilisateur peut utiliser la touche Return/Up/Down pour passer le Focus aux contrôles")>
 <DefaultValue(True)>
    Public Property KeyCtrlFocus() As Boolean
        Get
            Return m_KeyCtrlFocus
        End Get
        Set(value As Boolean)
            m_KeyCtrlFocus = value
        End Set
    End Property

    <Category("Key")>
 <Description("Indique si l'utilisateur peut utiliser la touche Return pour donner le Focus au contrôle quand le contrôle est Multiline")>
 <DefaultValue(True)>
    Public Property KeyCtrlMlReturn() As Boolean
        Get
            Return m_KeyCtrlMlReturn
        End Get
        Set(value As Boolean)
            m_KeyCtrlMlReturn = value
        End Set
    End Property
    <Category("Key")>
 <Description("Indique si l'utilisateur peut utiliser la touche F2 pour effacer les données du contrôle")>
 <DefaultValue(True)>
    Public Property KeyCtrlF2() As Boolean
        Get
            Return m_KeyCtrlF2
        End Get
        Set(value As Boolean)
            m_KeyCtrlF2 = value
        End Set
    End Property
    <Category("Key")>
 <Description("Indique si l'utilisateur peut utiliser la touche ESC pour Annuler les données du contrôle")>
 <DefaultValue(True)>
    Public Property KeyCtrlESC() As Boolean
        Get
            Return m_KeyCtrlESC
        End Get
        Set(value As Boolean)
            m_KeyCtrlESC = value
        End Set
    End Property

    <Category("FormatNum")>
    <Description("Indique le nombre de décimal après la virgule (0-28)")>
 <DefaultValue(2)>
    Public Property DecRound() As Integer
        Get
            Return m_DecRound
        End Get
        Set(value As Integer)
            ' Values outside 0-28 are ignored without notice; 28 is the largest digit count
            ' Math.Round accepts for Decimal, which ConvToDecimal uses.
            If value >= 0 And value <= 28 Then m_DecRound = value
        End Set
    End Property
    <Category("FormatNum")>
 <Description("Indique le Type de Format Numérique")>
 <DefaultValue(2)>
    Public Property FormatNumType() As NumType
        Get
            Return m_FormatNumType
        End Get
        Set(value As NumType)
            m_FormatNumType = value
        End Set
    End Property
    <Category("FormatNum")>
    <Description("Indique le Format Numérique personnalisé Ex: {0:#.##}")>
 <DefaultValue(2)>
    Public Property CustomNumFormat() As String
        Get
            Return m_CustomNum
        End Get
        Set(value As String)
            m_CustomNum = value
            ' Only in the designer with a created handle: this revalidates whatever m_TempText
            ' holds under the new pattern and shows a message box on failure.
            If Me.DesignMode And m_Initialized Then
                MyBase.Modified = True
                ContrôleDatas()
                If m_DataValide Then
                    MyBase.Text = m_TempText
                    TextHold = m_TempText
                Else
                    RaiseEvent ErrorOnValidate(Me, m_ErrorType, m_TempText, m_DataValide)
                    OnError(True)
                    MyBase.Text = m_HoldText
                End If
            End If
        End Set
    End Property

    <Category("Formats")>
 <Description("Indique le Format du contrôle")>
 <DefaultValue(0)>
    Public Property Format() As FormatType
        Get
            Return m_FormatType
        End Get
        Set(value As FormatType)
            m_FormatType = value
            ' Same design-time revalidation as in CustomNumFormat, using the newly chosen format.
            If Me.DesignMode And m_Initialized Then
                MyBase.Modified = True
                ContrôleDatas()
                If m_DataValide Then
                    MyBase.Text = m_TempText
                    TextHold = m_TempText
                Else
                    RaiseEvent ErrorOnValidate(Me, m_ErrorType, m_TempText, m_DataValide)
                    OnError(True)
                    MyBase.Text = m_HoldText
                End If
            End If
        End Set
    End Property

    <Category("FormatError")>
    <Description("Sur Erreur de Format affiche la valeur précèdente")>
 <DefaultValue(True)>
    Public Property HoldValue() As Boolean
        Get
            ' When True, a cancelled validation in the Validating handler restores m_HoldText and
            ' m_HoldValue and marks the data valid again.
            Return m_UndoText
        End Get
        Set(value As Boolean)
            m_UndoText = value
        End Set
    End Property

    <Category("Data")>
 <Description("Valeur non Formaté")>
 <Bindable(True)>
 <DefaultValue("")>
    Public Property Value() As Object
        Get
            Return m_Value
        End Get
        Set(value As Object)
            ' Nothing is ignored here; only m_HoldValue is refreshed.
            If value IsNot Nothing Then
                If m_FormatType = FormatType.FmPercent Then
                    ' IsNumeric stores the filtered digits in m_NumValue, which is scaled to a
                    ' whole percentage for display: 0.25 becomes "25", and CtrlValidation then
                    ' divides by 100 again. Non-numeric input shows 1, that is 0.01.
                    If IsNumeric(value.ToString) Then
                        m_TempText = (Convert.ToSingle(m_NumValue) * 100).ToString
                    Else
                        m_TempText = "1"
                        value = 0.1
                    End If
                Else
                    m_TempText = value.ToString
                End If
                MyBase.Modified = True
                ContrôleDatas()
                If m_DataValide Then
                    MyBase.Text = m_TempText
                    ' CtrlValidation runs a second time on the already formatted m_TempText, so
                    ' m_Value is recomputed from the displayed form. Folder and file formats skip
                    ' this; their m_Value was set by ExistFolder or ExistFile.
                    If m_FormatType <> FormatType.FmFolder And m_FormatType <> FormatType.FmFile Then
                        CtrlValidation()
                    End If
                Else
                    ' On failure the fallback text from OnError becomes both the display and the
                    ' value, and no ErrorOnValidate event is raised.
                    OnError(False)
                    MyBase.Text = m_TempText
                    m_Value = m_TempText
                End If
            End If
            ' m_HoldValue follows each assignment, so a cancelled validation restores this value.
            m_HoldValue = m_Value
        End Set
    End Property
    <Category("Data")>
    <Description("Valeur vide acceptée")>
 <DefaultValue(False)>
    Public Property EmptyValide() As Boolean
        Get
            Return m_EmptyValide
        End Get
        Set(value As Boolean)
            m_EmptyValide = value
        End Set
    End Property
    <Category("Data")>
    <Description("Obtient ou définit si le texte actuel de la zone de texte est valide")>
 <DefaultValue(True)>
    Public Property DataValide() As Boolean
        Get
            Return m_DataValide
        End Get
        Set(value As Boolean)
            m_DataValide = value
        End Set
    End Property

    <Category("Files")>
    <Description("Utilise le Dossier par défaut")>
 <DefaultValue(False)>
    Public Property UseFolder() As Boolean
        Get
            Return m_UseFolder
        End Get
        Set(value As Boolean)
            m_UseFolder = value
        End Set
    End Property
    <Category("Files")>
    <Description("Utilise les Dossiers spéciaux")>
 <DefaultValue(False)>
    Public Property UseSpecialFolder() As Boolean
        Get
            Return m_UseSpecialFolder
        End Get
        Set(value As Boolean)
            m_UseSpecialFolder = value
            ' This only fills m_FileFolder, which ExistFile uses only when UseFolder is also True.
            ' SpecialFolder refreshes m_FileFolder as well, so the two properties can be set in
            ' either order.
            If m_UseSpecialFolder Then
                m_FileFolder = Environment.GetFolderPath(SpecialFolder)
            Else
                m_FileFolder = ""
            End If
        End Set
    End Property
    <Category("Files")>
    <Description("Dossiers spéciaux du système")>
 <DefaultValue("")>
    Public Property SpecialFolder() As Environment.SpecialFolder
        Get
            Return m_SpecialFolder
        End Get
        Set(value As Environment.SpecialFolder)
            m_SpecialFolder = value
            If m_UseSpecialFolder Then m_FileFolder = Environment.GetFolderPath(SpecialFolder)
        End Set
    End Property
    <Category("Files")>
    <Description("Dossier par défaut du fichier")>
 <DefaultValue("")>
    Public Property FileFolder() As String
        Get
            Return m_FileFolder
        End Get
        Set(value As String)
            ' Overwritten by UseSpecialFolder and SpecialFolder while the special-folder flag is
            ' on.
            m_FileFolder = value
        End Set
    End Property

    <Category("Files")>
    <Description("Nom complèt du dossier")>
 <DefaultValue("")>
    Public Property FullfilePath() As String
        Get
            Return m_FullFilePath
        End Get
        Set(value As String)
            m_FullFilePath = value
        End Set
    End Property

    <Category("Folders")>
    <Description("Préfixe du dossier par défaut")>
 <DefaultValue("")>
    Public Property PrefixFolder() As String
        Get
            Return m_PrefixFolder
        End Get
        Set(value As String)
            m_PrefixFolder = value
        End Set
    End Property
    <Category("Folders")>
    <Description("Nom du préfixe du dossier par défaut")>
 <DefaultValue("")>
    Public Property PrefixFolderName() As String
        Get
            Return m_PrefixFolderName
        End Get
        Set(value As String)
            m_PrefixFolderName = value
        End Set
    End Property
    <Category("Folders")>
    <Description("Nom complèt du dossier")>
 <DefaultValue("")>
    Public Property FullFolderPath() As String
        Get
            Return m_FullFolderPath
        End Get
        Set(value As String)
            m_FullFolderPath = value
        End Set
    End Property

    ''' <summary>
    ''' Runs only at run time and revalidates the current text. A read-only box is accepted after
    ''' the check, though its text may still have been reformatted.
    ''' </summary>
    Private Sub TextBoxPlus_Validating(sender As Object, e As CancelEventArgs) Handles Me.Validating
        If Not Me.DesignMode Then
            m_TempText = MyBase.Text
            ContrôleDatas()
            If MyBase.ReadOnly Then
                m_DataValide = True
            End If
            If m_DataValide Then
                ' OnValidated receives the same CancelEventArgs, so the host can still refuse a
                ' valid entry. The formatted text is written back only if the entry was not
                ' cancelled and the text was modified.
                RaiseEvent OnValidated(sender, e)
                If Not e.Cancel Then
                    If CType(sender, TextBoxPlus).Modified Then MyBase.Text = m_TempText
                End If
            Else
                ' The handler gets m_DataValide ByRef. Setting it to True skips the error by
                ' restoring the held text and value; leaving it False cancels, so focus stays.
                RaiseEvent ErrorOnValidate(Me, m_ErrorType, m_TempText, m_DataValide)
                If m_DataValide Then
                    MyBase.Text = m_HoldText
                    m_Value = m_HoldValue
                    m_TempText = ""
                Else
                    e.Cancel = True
                End If
            End If
            ' With HoldValue on, any cancellation, whether from the error path or from
            ' OnValidated, reverts to the snapshot and marks the data valid while focus is still
            ' kept.
            If e.Cancel And m_UndoText Then
                MyBase.Text = m_HoldText
                m_Value = m_HoldValue
                m_TempText = ""
                m_DataValide = True
            End If
            ' Reset so the next check starts with no error type.
            m_ErrorType = ErrorType.ErrNone
        End If
    End Sub
    ''' <summary>
    ''' Snapshots the colours, text and value that LostFocus, Esc and a refused validation return
    ''' to. Enter colours apply only to editable boxes, and only when they are set.
    ''' </summary>
    Private Sub TextBoxPlus_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        m_HldBackColor = Me.BackColor
        m_HldForeColor = Me.ForeColor
        If Me.ReadOnly = False Then If (Me.EnterBackColor.IsEmpty = False) Then Me.BackColor = m_EnterBackColor
        If Me.ReadOnly = False Then If (Me.EnterForeColor.IsEmpty = False) Then Me.ForeColor = m_EnterForeColor
        m_HoldText = MyBase.Text
        m_HoldValue = m_Value
        m_TempText = ""
    End Sub
    Private Sub TextBoxPlus_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
        ' Read-only boxes were not recoloured on entry, so nothing is restored for them.
        If Me.ReadOnly = False Then
            Me.BackColor = m_HldBackColor
            Me.ForeColor = m_HldForeColor
        End If
    End Sub
    Private Sub TextBoxPlus_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        EnabledReadOnly()
    End Sub
    Private Sub TextBoxPlus_ReadOnlyChanged(sender As Object, e As EventArgs) Handles Me.ReadOnlyChanged
        EnabledReadOnly()
    End Sub
    ''' <summary>
    ''' Chooses the back colour from the state: EnabledBackColor when disabled, ReadOnlyBackColor
    ''' when read-only, otherwise the colour held from construction or from the last GotFocus.
    ''' </summary>
    Private Sub EnabledReadOnly()
        If Me.Enabled Then
            If Me.ReadOnly Then
                Me.BackColor = ReadOnlyBackColor
            Else
                Me.BackColor = m_HldBackColor
            End If
        Else
            Me.BackColor = EnabledBackColor
        End If
    End Sub
    Private Sub TextBoxPlus_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        ' The flag is set first, so the Text setter below runs with m_Initialized True.
        ' Reassigning the text validates whatever the designer or constructor left in it.
        m_Initialized = True
        Text = MyBase.Text
    End Sub

    ''' <summary>
    ''' The key codes are 13 Enter, 38 Up, 40 Down, 113 F2 and 27 Esc. Enter is handled on both
    ''' character and key-down messages, the arrows on key-down only.
    ''' </summary>
    Protected Overrides Function ProcessKeyEventArgs(ByRef m As Message) As Boolean
        Dim ReturnValue As Boolean
        ' wParam carries the virtual key for key-down messages and the character code for WM_CHAR.
        Dim Mykey As Integer = m.WParam.ToInt32()
        Select Case Mykey
            Case Keys.Enter, Keys.Up, Keys.Down
                ' WM_CHAR is accepted only for Enter, because character codes 38 and 40 are "&"
                ' and "(", which share the Up and Down key numbers; typing them must not move
                ' focus.
                If ((m.Msg.ToString = WM_CHAR And Mykey = Keys.Enter) Or m.Msg.ToString = WM_KEYDOWN) And m_KeyCtrlFocus Then
                    ' With KeyCtrlMlReturn off, these keys keep their normal behaviour, even on a
                    ' single-line box.
                    If m_KeyCtrlMlReturn = False Then
                        ReturnValue = MyBase.ProcessKeyEventArgs(m)
                    ElseIf (Not (Me.Multiline) Or (Me.Multiline And m_KeyCtrlMlReturn)) Then
                        ' Each key calls the parent's SelectNextControl with tab-stop-only, nested
                        ' and wrap all True. Up goes backwards; Enter and Down go forwards.
                        Select Case m.WParam.ToInt32()
                            Case Keys.Enter
                                'Move cursor down to next control  to the one currently having focus (=current control).
                                Me.Parent.SelectNextControl(Me, True, True, True, True)
                            Case Keys.Up
                                'Move cursor up to previous control
                                Me.Parent.SelectNextControl(Me, False, True, True, True)
                            Case Keys.Down
                                'Move cursor down to next control.
                                Me.Parent.SelectNextControl(Me, True, True, True, True)
                        End Select
                        'Return true as if back handled - Otherwise microsoft procedure
                        'below will ring the Windows Ding sound (alert).
                        ReturnValue = True
                    Else
                        ReturnValue = MyBase.ProcessKeyEventArgs(m)
                    End If
                Else
                    ReturnValue = MyBase.ProcessKeyEventArgs(m)
                End If

            Case Keys.F2
                ' F2 is matched on key-down only, because 113 is also the character code of "q".
                ' Clearing sets Modified, so the empty text is judged by EmptyValide on leaving.
                If m.Msg.ToString = WM_KEYDOWN And m_KeyCtrlF2 Then
                    m_TempText = ""
                    MyBase.Text = m_TempText
                    MyBase.Modified = True
                    ReturnValue = True
                Else
                    ReturnValue = MyBase.ProcessKeyEventArgs(m)
                End If
            Case Keys.Escape
                ' Esc is matched on WM_CHAR, where 27 is the Escape character. The held text is
                ' restored without setting Modified, unlike with F2.
                If m.Msg.ToString = WM_CHAR And m_KeyCtrlESC Then
                    m_TempText = m_HoldText
                    MyBase.Text = m_TempText
                    ReturnValue = True
                Else
                    ReturnValue = MyBase.ProcessKeyEventArgs(m)
                End If
            Case Else
                ReturnValue = MyBase.ProcessKeyEventArgs(m)
        End Select
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Convert.ToInt32 on the filtered string accepts only whole numbers in range, so "12.5" or
    ''' "3000000000" fail and the entry is rejected.
    ''' </summary>
    Private Function ConvToInt32() As Boolean
        Try
            If m_NumValue Is Nothing Then
                ConvToInt32 = False
            Else
                m_Value = Convert.ToInt32(m_NumValue)
                m_TempText = m_Value.ToString
                ConvToInt32 = True
            End If
        Catch ex As Exception
            ConvToInt32 = False
        End Try
    End Function
    ''' <summary>
    ''' Rounds to DecRound places with Math.Round's default to-even rule: with 2 places, 2.345
    ''' becomes 2.34 and 2.355 becomes 2.36.
    ''' </summary>
    Private Function ConvToDecimal() As Boolean
        Try
            If m_NumValue Is Nothing Then
                ConvToDecimal = False
            Else
                m_Value = Math.Round(Convert.ToDecimal(m_NumValue), m_DecRound)
                m_TempText = m_Value.ToString
                ConvToDecimal = True
            End If
        Catch ex As Exception
            ConvToDecimal = False
        End Try
    End Function

    ''' <summary>
    ''' Single keeps only about seven significant digits, so long inputs come back rounded in the
    ''' displayed text.
    ''' </summary>
    Private Function ConvToSingle() As Boolean
        Try
            m_Value = Convert.ToSingle(m_NumValue)
            m_TempText = m_Value.ToString()
            ConvToSingle = True
        Catch ex As Exception
            ConvToSingle = False
        End Try
    End Function
    ''' <summary>
    ''' Gives False for Nothing; otherwise the number's default text becomes the display form, so
    ''' "007" becomes "7".
    ''' </summary>
    Private Function ConvToDouble() As Boolean
        Try
            If m_NumValue Is Nothing Then
                ConvToDouble = False
            Else
                m_Value = Convert.ToDouble(m_NumValue)
                m_TempText = m_Value.ToString()
                ConvToDouble = True
            End If
        Catch ex As Exception
            ConvToDouble = False
        End Try
    End Function
    ''' <summary>
    ''' Value is stored as the short-date string from "d", not as a DateTime, so callers reading
    ''' Value get text and the time part is dropped.
    ''' </summary>
    Private Function ConvToDate() As Boolean
        Try
            If m_TempText = String.Empty Then
                ConvToDate = False
            Else
                m_Value = Convert.ToDateTime(m_TempText).ToString("d")
                m_TempText = m_Value.ToString
                ConvToDate = True
            End If
        Catch ex As Exception
            ConvToDate = False
        End Try
    End Function
    ''' <summary>
    ''' Same as ConvToDate, but keeps both date and time in DateTime's default general form.
    ''' </summary>
    Private Function ConvToDateTime() As Boolean
        Try
            If m_TempText = String.Empty Then
                ConvToDateTime = False
            Else
                m_Value = Convert.ToDateTime(m_TempText).ToString()
                m_TempText = m_Value.ToString
                ConvToDateTime = True
            End If
        Catch ex As Exception
            ConvToDateTime = False
        End Try
    End Function
    ''' <summary>
    ''' Chooses the conversion from FormatNumType. The custom pattern is applied after the Single,
    ''' Decimal and Double conversions, but never to integers.
    ''' </summary>
    Private Sub NumFormat()
        Select Case m_FormatNumType
            Case NumType.NtSingle
                m_DataValide = ConvToSingle()
                If m_DataValide Then m_DataValide = CustomNum()
            Case NumType.NtDecimal
                m_DataValide = ConvToDecimal()
                If m_DataValide Then m_DataValide = CustomNum()
            Case NumType.NtGeneral, NumType.NtDouble
                m_DataValide = ConvToDouble()
                If m_DataValide Then m_DataValide = CustomNum()
            Case NumType.NtInt
                m_DataValide = ConvToInt32()
        End Select
    End Sub
    ''' <summary>
    ''' String.Format with the user pattern, which needs a placeholder such as "{0:#.##}": 3.14159
    ''' then shows "3.14". A pattern without braces is returned literally; a malformed one throws,
    ''' shows a message box and rejects the entry.
    ''' </summary>
    Private Function CustomNum() As Boolean

        Try
            If m_CustomNum <> "" Then
                m_TempText = String.Format(m_CustomNum, m_Value)
            End If
            CustomNum = True
        Catch ex As Exception
            MessageBox.Show("Custom Format Error !.", "Format Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CustomNum = False
        End Try
    End Function

    ''' <summary>
    ''' Appends a backslash unless one is already there: "C:\Data" gives "C:\Data\". Blank input
    ''' gives an empty string, and a Nothing argument throws inside the Try and also yields an empty
    ''' string.
    ''' </summary>
    Private Function AddDirSep(ByVal StrValue As String) As String
        Try
            If StrValue.Trim() <> "" Then
                If StrValue.Trim.EndsWith("\") Then Return StrValue
                Return StrValue & "\"
            End If
            Return String.Empty
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Mirror of AddDirSep: "C:\Data\" gives "C:\Data", and blank or Nothing input gives an empty
    ''' string.
    ''' </summary>
    Public Function RemoveDirSep(ByVal StrValue As String) As String
        Try
            If StrValue.Trim() <> "" Then
                If StrValue.Trim.EndsWith("\") Then Return StrValue.Substring(0, StrValue.Length - 1)
                Return StrValue
            End If
            Return String.Empty
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Dispatches on Format; each branch sets m_DataValide and, on failure, m_ErrorType. Callers
    ''' must load m_TempText first, and successful branches leave the display form there.
    ''' </summary>
    Private Sub CtrlValidation()
        Select Case m_FormatType
            Case FormatType.FmText
                m_Value = m_TempText
                m_DataValide = True
            Case FormatType.FmNumeric
                ' This IsNumeric is the class's own filter, which also fills m_NumValue for
                ' NumFormat.
                If IsNumeric(m_TempText) Then
                    m_DataValide = True
                    NumFormat()
                Else
                    m_ErrorType = ErrorType.ErrNumeric
                    m_DataValide = False
                End If
            Case FormatType.FmPercent
                Dim PctValue As Double
                ' For "25", m_NumValue is "25" and m_Value becomes 0.25, which P shows as 25
                ' percent. A custom pattern receives the fraction, so "{0:0.0%}" gives "25.0%".
                If IsNumeric(m_TempText) AndAlso Double.TryParse(CStr(m_NumValue), PctValue) Then
                    m_Value = PctValue / 100.0
                    If m_CustomNum = String.Empty Then
                        m_TempText = String.Format(FM_Percent, m_Value)
                    Else
                        m_TempText = String.Format(m_CustomNum, m_Value)
                    End If
                    m_DataValide = True
                Else
                    m_DataValide = False
                    m_ErrorType = ErrorType.ErrPercent
                End If
            Case FormatType.FmDate
                If ConvToDate() Then
                    m_DataValide = True
                Else
                    m_DataValide = False
                    m_ErrorType = ErrorType.ErrDate
                End If
            Case FormatType.FmDateTime
                If ConvToDateTime() Then
                    m_DataValide = True
                Else
                    m_DataValide = False
                    m_ErrorType = ErrorType.ErrDate
                End If
            Case FormatType.FmFolder
                Dim StrFolder As String = m_TempText
                If ExistFolder(StrFolder) Then
                    m_DataValide = True
                Else
                    m_DataValide = False
                    m_ErrorType = ErrorType.ErrFolder
                End If
            Case FormatType.FmFile
                If ExistFile() Then
                    m_DataValide = True
                Else
                    m_DataValide = False
                    m_ErrorType = ErrorType.ErrFile
                End If
            ' FmCustom has no body, so m_DataValide and m_Value stay as earlier code left them.
            Case FormatType.FmCustom

        End Select

    End Sub
    ''' <summary>
    ''' Empty text passes or fails by EmptyValide alone, and a Nothing m_TempText compares equal to
    ''' "" in VB. Non-empty text is converted only when Modified; unmodified text counts as valid
    ''' and m_Value is left unchanged.
    ''' </summary>
    Private Sub ContrôleDatas()
        If m_TempText = "" And m_EmptyValide Then
            m_DataValide = True
        ElseIf m_TempText = "" And m_EmptyValide = False Then
            m_ErrorType = ErrorType.ErrEmpty
            m_DataValide = False
        Else
            If MyBase.Modified Then
                CtrlValidation()
            Else
                m_DataValide = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Within this class this replaces the VB IsNumeric. It keeps digits, ".", "'", the signs and
    ''' the exponent "E", skips blanks (and "%" in the percent format), and gives False for any other
    ''' character, so "12a3" is not numeric and "-5" stays "-5". A True result stores the filtered
    ''' text in m_NumValue, which the conversions and the percent branch then read. On False,
    ''' m_NumValue keeps its earlier content.
    ''' </summary>
    Private Function IsNumeric(ByVal StrValue As String) As Boolean
        Dim strnum As String
        Dim charnum As String
        Dim Flgreturn As Boolean
        StrValue = StrValue.Trim
        If (Not String.IsNullOrEmpty(StrValue)) Then
            strnum = String.Empty
            For i = 0 To StrValue.Length - 1
                charnum = StrValue.Substring(i, 1)
                ' Select Case follows Option Compare Text, so a lowercase "e" also counts as the
                ' exponent. "12 345" gives "12345" because blanks are skipped, "1,5" is rejected
                ' by the comma, and "." alone passes here but fails the later conversion.
                Select Case charnum
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        strnum &= charnum
                    Case ".", "'", "-", "+", "E"
                        strnum &= charnum
                    Case Else
                        If charnum.Trim <> "" And Not (charnum = "%" And m_FormatType = FormatType.FmPercent) Then Return False
                End Select
            Next
            If (Not String.IsNullOrEmpty(strnum)) Then
                m_NumValue = strnum
                Flgreturn = True
            End If
        End If
        IsNumeric = Flgreturn
    End Function

    Private Function ExistFolder(ByVal StrValue As String) As Boolean
        Try
            ' With no prefix, the text must be an existing path as typed. Text equal to the prefix
            ' is checked as is; that = test is case-insensitive under Option Compare Text.
            If m_PrefixFolder <> "" Then
                If StrValue = m_PrefixFolder Then
                    ExistFolder = Directory.Exists(StrValue)
                    If ExistFolder Then m_Value = StrValue
                Else
                    If m_PrefixFolderName = "" Then
                        ' Without a prefix name the text is relative to the prefix: prefix
                        ' "C:\Root" and text "Docs" check "C:\Root\Docs".
                        ExistFolder = Directory.Exists(AddDirSep(m_PrefixFolder) & StrValue)
                        If ExistFolder Then m_Value = AddDirSep(m_PrefixFolder) & StrValue
                    Else
                        ' A leading prefix or prefix name is cut off, and RecomposeDossier
                        ' rebuilds the full path while leaving the name-based form in m_TempText.
                        ' With prefix "C:\Root" and name "Root", "Root\Docs" checks "C:\Root\Docs"
                        ' and displays "Root\Docs". StartsWith is case-sensitive, unlike the =
                        ' test above.
                        If StrValue.StartsWith(m_PrefixFolder) Or StrValue.StartsWith(m_PrefixFolderName) Then
                            If StrValue.StartsWith(m_PrefixFolder) Then
                                StrValue = StrValue.Replace(m_PrefixFolder, "")
                                StrValue = RecomposeDossier(StrValue)
                            End If
                            If StrValue.StartsWith(m_PrefixFolderName) Then
                                StrValue = StrValue.Replace(m_PrefixFolderName, "")
                                StrValue = RecomposeDossier(StrValue)
                            End If
                        End If
                        If Directory.Exists(StrValue) Then
                            ' m_FullFolderPath keeps the full path, so UpdateText can revalidate
                            ' it instead of the short display form.
                            m_FullFolderPath = StrValue
                            m_Value = StrValue
                            ExistFolder = True
                        Else
                            ' On failure the display text becomes the path that was tried.
                            m_TempText = StrValue
                            m_Value = StrValue
                            ExistFolder = False
                        End If
                    End If
                End If
            Else
                ExistFolder = Directory.Exists(StrValue)
                If ExistFolder Then m_Value = StrValue
            End If
        Catch ex As Exception
            ExistFolder = False
        End Try
    End Function

    ''' <summary>
    ''' Builds both forms from the remainder left after the prefix is cut. With the example prefix,
    ''' "\Docs" and "Docs" both set m_TempText to "Root\Docs" and return "C:\Root\Docs".
    ''' </summary>
    Private Function RecomposeDossier(ByVal StrValue As String) As String

        If StrValue.StartsWith("\") Then
            m_TempText = m_PrefixFolderName & StrValue
            Return m_PrefixFolder & StrValue
        Else
            m_TempText = m_PrefixFolderName & "\" & StrValue
            Return AddDirSep(m_PrefixFolder) & StrValue
        End If

    End Function
    ''' <summary>
    ''' With UseFolder and a folder set, the text is a file name inside that folder: FileFolder
    ''' "C:\Data" and text "a.txt" check "C:\Data\a.txt" and keep "a.txt" displayed. Otherwise the
    ''' text must be a full path; in both cases m_Value and m_FullFilePath receive the full path.
    ''' </summary>
    Private Function ExistFile() As Boolean
        Try
            If m_UseFolder And m_FileFolder <> "" Then
                If File.Exists(AddDirSep(m_FileFolder) & m_TempText) Then
                    m_FullFilePath = AddDirSep(m_FileFolder) & m_TempText
                    m_Value = m_FullFilePath
                    ExistFile = True
                Else
                    ExistFile = False
                End If
            Else
                If File.Exists(m_TempText) Then
                    m_FullFilePath = m_TempText
                    m_Value = m_FullFilePath
                    ExistFile = True
                Else
                    ExistFile = False
                End If
            End If
        Catch ex As Exception
            ExistFile = False
        End Try
    End Function

    ''' <summary>
    ''' Chooses the replacement text after a failed check according to m_ErrorType. FlgMessage adds
    ''' a message box, which only the design-time paths request; callers decide whether the fallback
    ''' or the held text is displayed.
    ''' </summary>
    Private Sub OnError(ByVal FlgMessage As Boolean)
        Select Case m_ErrorType
            Case ErrorType.ErrNumeric
                ' IsNumeric also overwrites m_NumValue with the held text's digits when it
                ' succeeds.
                If IsNumeric(m_HoldText) Then
                    m_TempText = m_HoldText
                Else
                    m_TempText = "0"
                End If
                If FlgMessage Then MessageBox.Show("Numeric Format Error" & vbCrLf & "Enter Numeric Format", "Format Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ErrorType.ErrDate
                If IsDate(m_HoldText) Then
                    m_TempText = m_HoldText
                Else
                    ' A held text that is not a date falls back to today's date in short form.
                    m_TempText = Date.Now.ToString("d")
                End If
                If FlgMessage Then MessageBox.Show("Date Format Error" & vbCrLf & "Enter Date Format", "Format Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ErrorType.ErrPercent
                If IsNumeric(m_HoldText) Then
                    m_TempText = m_HoldText
                Else
                    m_TempText = "0"
                End If
                If FlgMessage Then MessageBox.Show("Percent Format Error" & vbCrLf & "Enter Numeric Format", "Format Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ErrorType.ErrFolder
                Dim StrFolder As String = m_HoldText
                ' ExistFolder may itself rewrite m_TempText, m_Value and m_FullFolderPath, and
                ' m_TempText is then replaced either way. The fallback is the user's Personal
                ' folder.
                If ExistFolder(StrFolder) Then
                    m_TempText = m_HoldText
                Else
                    m_TempText = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                End If
                If FlgMessage Then MessageBox.Show("Folder Format Error" & vbCrLf & "Enter Existing Folder", "Format Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ErrorType.ErrFile
                m_TempText = ""
                If FlgMessage Then MessageBox.Show("File Format Error" & vbCrLf & "Enter Existing Folder", "File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' ErrEmpty and ErrNone land here and yield an empty text.
            Case Else
                m_TempText = ""
        End Select
    End Sub

End Class
