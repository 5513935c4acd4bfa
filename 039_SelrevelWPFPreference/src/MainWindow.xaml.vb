Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging
Imports Selrevel


Class MainWindow

    Sub New()
        InitializeComponent()
        ' The window shows and edits the preferences view model.
        DataContext = New MVVM.ViewModel()
    End Sub

End Class


''' <summary>
''' Description d'une langue (ComboBox).
''' </summary>
''' 
Public Class LanguageItem

	''' <summary>
	''' Shown at 20 by 20 in both the list and the selection templates.
	''' </summary>
	Public Property Image As BitmapImage

	''' <summary>
	''' Nom complet de la langue.
	''' </summary>
	Public Property Name As String

	''' <summary>
	''' Préfixe de la langue suivant la norme ISO-639-1
	''' </summary>
	Public Property Lang As String

	''' <summary>
	''' Index de la langue
	''' </summary>
	Public Property Index As Integer

End Class


''' <summary>
''' Description d'une unité (ComboBox).
''' </summary>
''' 
Public Class UnitsItem

	Public Property Image As BitmapImage

	''' <summary>
	''' Nom complet de l'unité.
	''' </summary>
	Public Property Name As String

	''' <summary>
	''' Index de l'unité
	''' </summary>
	Public Property Index As Integer

End Class


''' <summary>
''' Sélecteur de templates pour ComboBox.
''' </summary>
''' 
Public Class ComboBoxItemTemplateSelector
	Inherits DataTemplateSelector

	Public Property SelectedItemTemplate As DataTemplate
	Public Property ItemTemplate As DataTemplate

	''' <summary>
	''' Returns the image-only template for the closed ComboBox and the image-and-name template
	''' for drop-down entries. A container that is not a FrameworkElement gets the drop-down
	''' template.
	''' </summary>
	Public Overrides Function SelectTemplate(item As Object, container As DependencyObject) As DataTemplate

		Dim isInBox As Boolean = False
		Dim element As FrameworkElement = TryCast(container, FrameworkElement)
		If element IsNot Nothing Then
			Dim dependency As DependencyObject = element.TemplatedParent
			' Only the selection box content is templated directly by the ComboBox. Drop-down
			' entries sit inside a ComboBoxItem instead.
			If dependency IsNot Nothing AndAlso TypeOf dependency Is ComboBox Then
				isInBox = True
			End If
		End If

		Return If(isInBox, SelectedItemTemplate, ItemTemplate)

	End Function
End Class
