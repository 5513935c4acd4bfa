''' <summary>
''' Passes a save-option index and write-only model name and description text straight through to
''' controls, with no copy kept in these properties.
''' </summary>
Public Class CFAcLayersConverterSave

    ''' <summary>
    ''' Hidden stops the designer from writing this property into generated initialization code, so
    ''' only run-time code sets it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property OptionSave() As Integer
        Get
            Return Me.OptSaveItem.CheckedIndex
        End Get
        Set(ByVal value As Integer)
            Me.OptSaveItem.CheckedIndex = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public WriteOnly Property ModelName() As String
        Set(ByVal value As String)
            Me.ChpModelName.Text = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public WriteOnly Property Description() As String
        Set(ByVal value As String)
            Me.ChpDescription.Text = value
        End Set
    End Property

End Class
