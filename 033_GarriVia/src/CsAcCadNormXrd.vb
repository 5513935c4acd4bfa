Option Compare Text

Imports System.IO
Imports System.Data.OleDb
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports LorbeNia

Public Class CsAcCadNormXrd

  ''' <summary>
  ''' Created lazily on the first read of SharedDataSetCadNorm; all callers of that property then
  ''' share this one instance and its dataset.
  ''' </summary>
  Private Shared _AcCadNormXrd As CsAcCadNormXrd
  Private m_VersionDataBase As String = String.Empty
  Private m_DataSetCadNorm As TelreNex.DsAcCadNorm
  Private m_MsData As MemoryStream

  Private m_BufferData As String = String.Empty
  Private m_BufferLength As Integer
  Private m_BufferSize As Integer = BUFFER_SIZE
  Private m_BufferDataLength As Integer
  Private m_ReadXrdAsError As Boolean

  Public Const BUFFER_SIZE As Integer = 1024
  Public Const MIN_BUFFER_SIZE As Integer = 256
  Public Const MAX_BUFFER_SIZE As Integer = 32768

  ''' <summary>
  ''' Retourne le DsAcCadNorm en mémoire.
  ''' </summary>
  Public Shared ReadOnly Property SharedDataSetCadNorm() As TelreNex.DsAcCadNorm
    Get
      ' Only the first access creates the instance, so every later caller gets the same dataset
      ' reference.
      If _AcCadNormXrd Is Nothing Then _AcCadNormXrd = New CsAcCadNormXrd()
      Return _AcCadNormXrd.m_DataSetCadNorm
    End Get
  End Property
  
  Public Sub New()
    MyBase.New()
    Me.m_DataSetCadNorm = New TelreNex.DsAcCadNorm
    ' Keeps the chunk size inside 256 to 32768, falling back to 1024 rather than to the nearest
    ' bound.
    If Me.m_BufferSize = 0 Or Me.m_BufferSize < MIN_BUFFER_SIZE Or Me.m_BufferSize > MAX_BUFFER_SIZE Then
      Me.m_BufferSize = BUFFER_SIZE
    End If
  End Sub

  ''' <summary>
  ''' Version du Dataset. 
  ''' </summary>
  Public Property VersionDataBase() As String
    Get
      Return m_VersionDataBase
    End Get
    Set(ByVal Value As String)
      m_VersionDataBase = Value
    End Set
  End Property

  ''' <summary>
  ''' Dernier buffer de donnée stocké.
  ''' </summary>
  Public ReadOnly Property BufferData() As String
    Get
      Return m_BufferData
    End Get
  End Property
  Public ReadOnly Property BufferDataLength() As Integer
    Get
      Return m_BufferDataLength
    End Get
  End Property

  ''' <summary>
  ''' Dernier size du buffer de données stocké.
  ''' </summary>
  Public ReadOnly Property BufferLength() As Integer
    Get
      Return m_BufferLength
    End Get
  End Property
  
  Public Property BufferSize() As Integer
    Get
      Return Me.m_BufferSize
    End Get
    Set(ByVal Value As Integer)
      ' Gestion du buffer 
      If Value = 0 Or Value < MIN_BUFFER_SIZE Or Value > MAX_BUFFER_SIZE Then Value = BUFFER_SIZE
      Me.m_BufferSize = Value
    End Set
  End Property

  Public Function AsXrdCadNorm() As Boolean
    Return CsXrecord.AsDataToNOD("SS_CADNORM_XRECORD")
  End Function

  ''' <summary>
  ''' Déclaration de l'Xrecord NOD dans le dessin.
  ''' </summary>
  Public Function WriteXrdCadNorm(ByVal cRows() As TelreNex.DsAcCadNorm.CadNorm_AliasRow) As Boolean
    ' Définition de l'éditeur Autocad 
    Dim Edt As Editor = Application.DocumentManager.MdiActiveDocument.Editor

    Dim rbData As ResultBuffer
    Try
      ' An empty array writes nothing and the function returns False.
      If cRows.Length > 0 Then
        ' Déclaration des datas.
        rbData = New ResultBuffer
        ' Each row becomes ten values in this fixed order; anything reading the record must take
        ' them in groups of ten in the same order.
        For Each Row As TelreNex.DsAcCadNorm.CadNorm_AliasRow In cRows
          rbData.Add(New TypedValue(1, Row.Id))
          rbData.Add(New TypedValue(1, Row.AliasName))
          rbData.Add(New TypedValue(1, Row.LayerName))
          rbData.Add(New TypedValue(1, Row.CadNorm))
          rbData.Add(New TypedValue(1, Row.Description))
          ' Group code 70 holds a 16-bit integer and 290 a boolean, so the colour index and line
          ' weight must fit in a Short.
          rbData.Add(New TypedValue(70, Row.ColorIndex))
          rbData.Add(New TypedValue(290, Row.Freeze))
          rbData.Add(New TypedValue(290, Row.Lock))
          rbData.Add(New TypedValue(1, Row.LineType))
          rbData.Add(New TypedValue(70, Row.LineWeight))
        Next
        ' Déclaration de l'Xrecord dans la NOD du Dwg.
        Return CsXrecord.SetDataToNOD("SS_CADNORM_XRECORD", rbData)
      End If

    Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & eAutoCAD.Message, "SetXrdCadNorm", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Function

  ''' <summary>
  ''' Déclaration de l'Xrecord NOD dans le dessin.
  ''' </summary>
  ''' <param name="DataSet">Dataset CadNorm à ecrire en Xrecord.</param>
  Public Function WriteXrdCadNorm(ByVal DataSet As TelreNex.DsAcCadNorm) As Boolean

    ' Définition de l'éditeur Autocad 
    Dim Edt As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim rbData As ResultBuffer
    Dim Writer As StringWriter
    Dim Buffers As String()

    Try

      ' Ajoute le DataSet dans l'Xrecord.
      If DataSet IsNot Nothing Then

        Writer = New StringWriter
        DataSet.WriteXml(Writer)
        m_BufferData = Writer.ToString()
        ' Récupération du BufferDataLength.
        m_BufferDataLength = m_BufferData.Length

        ' Example: a 2500-character XML with size 1024 gives three chunks of 1024, 1024 and 452
        ' characters.
        Buffers = GetBufferString(m_BufferData, Me.m_BufferSize)
        m_BufferLength = Buffers.Length
        ' Déclaration des datas.
        rbData = New ResultBuffer(New TypedValue(1, m_VersionDataBase))
        rbData.Add(New TypedValue(90, m_BufferDataLength))
        rbData.Add(New TypedValue(90, m_BufferLength))
        rbData.Add(New TypedValue(90, m_BufferSize))

        ' An empty XML string gives no chunks, so the existing record is left untouched and False
        ' is returned.
        If Buffers.Length > 0 Then
          With rbData
            For i As Integer = 0 To Buffers.Length - 1
              .Add(New TypedValue(1, Buffers(i)))
            Next
          End With
          ' The old record is cleared first; if clearing fails nothing is written and the function
          ' returns False.
          If CsXrecord.ClearDataToNOD("SS_CADNORM_XRECORD") Then
            ' Déclaration de l'Xrecord dans la NOD du Dwg.
            Return CsXrecord.SetDataToNOD("SS_CADNORM_XRECORD", rbData)
          End If
        End If

      End If
    Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & eAutoCAD.Message, "SetXrdCadNorm", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Function

  ''' <summary>
  ''' Lecture dans le dessin de la NOD la structure d'Xrecord NOD
  ''' </summary>
  Public Function ReadXrdCadNorm() As TelreNex.DsAcCadNorm

    ' Définition du DataSet
    Dim DataSetReturn As New TelreNex.DsAcCadNorm
    ' Définition de l'éditeur Autocad 
    Dim Edt As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    ' Liste Arraylist 
    Dim DataArray As ArrayList
    ' Lecture de l'Xrecord Datas Entitiés.
    Me.m_ReadXrdAsError = False
    Try
      ' Test si on a une Xrecord 
      DataArray = CsXrecord.GetDataToNOD("SS_CADNORM_XRECORD")
      ' With no record, an empty dataset is returned and the version and buffer fields keep their
      ' previous values.
      If DataArray.Count > 0 Then
        ' Version de Data dans la database.
        Me.m_VersionDataBase = DataArray.Item(0).ToString

        ' Correction d'erreur de la version dʹxrecord dans le dessin.
        If m_VersionDataBase = String.Empty Or m_VersionDataBase = "2012.03.00" Then
          m_VersionDataBase = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "VersionDataBase", "2025.00.00", False)
        End If

        ' BufferDataLength.
        m_BufferDataLength = CType(DataArray.Item(1), Integer)
        ' BufferLength 
        m_BufferLength = CType(DataArray.Item(2), Integer)
        ' BufferSize 
        m_BufferSize = CType(DataArray.Item(3), Integer)
        ' Construit au Buffer.
        m_MsData = SetBufferString(DataArray, m_BufferLength, 4)
        ' Remap Stream position to the start
        ' otherwise LoadFromXml silently fails
        m_MsData.Position = 0
        ' Read the schema
        If m_MsData.CanRead Then
          ' Constraints are off while loading so rows arriving before their related rows do not
          ' throw; they are checked again when re-enabled.
          DataSetReturn.EnforceConstraints = False
          ' IgnoreSchema loads the data into the typed dataset's own schema and ignores any inline
          ' schema.
          DataSetReturn.ReadXml(m_MsData, XmlReadMode.IgnoreSchema)
          ' Loaded rows are marked Unchanged so they are not seen as pending inserts.
          DataSetReturn.AcceptChanges()
          DataSetReturn.EnforceConstraints = True
        End If
      End If
    Catch eAutoCAD As System.Exception When TypeOf eAutoCAD Is Autodesk.AutoCAD.Runtime.Exception OrElse TypeOf eAutoCAD Is System.Xml.XmlException OrElse TypeOf eAutoCAD Is System.Data.DataException
      MessageBox.Show("Erreur lors de la récupérations des Datas !." & vbCrLf & eAutoCAD.Message, "GetXrdCadNorm", MessageBoxButtons.OK, MessageBoxIcon.Error)
      m_ReadXrdAsError = True
      ' Save File MemoryStream to file to resolve the issue of XML data corruption.
      If Me.m_MsData IsNot Nothing Then WriteMemoryStreamToFile(Me.m_MsData)
    Finally
      If m_MsData IsNot Nothing Then
        m_MsData.Close()
        m_MsData.Dispose()
      End If
    End Try

    Return DataSetReturn

  End Function
 
  ''' <summary>
  ''' Retourne le Dataset des alias buffeurisé par le convertisseur XML dans un tableau de chaine.
  ''' </summary>
  ''' <param name="Buffer">Chaine à buffeuriser.</param>
  ''' <param name="BufferSize">Size buffer par chaine.</param>
  Private Function GetBufferString(ByVal Buffer As String, ByVal BufferSize As Integer) As String()
    Dim StartPos As Integer

    ' Vérification du Buffer 
    Try
      If BufferSize = 0 Or BufferSize < MIN_BUFFER_SIZE Or BufferSize > MAX_BUFFER_SIZE Then BufferSize = BUFFER_SIZE
      ' The Decimal conversion avoids integer division, so a partial last chunk still counts: 2049
      ' / 1024 gives 3.
      Dim arrLen As Integer = Convert.ToInt32(Math.Ceiling(CDec(Buffer.Length) / BufferSize))
      Dim arrContent As String() = New String(arrLen - 1) {}
      For i As Integer = 0 To arrLen - 1
        If i = 0 Then
          StartPos = BufferSize * i
        Else
          StartPos = BufferSize * i
        End If
        ' The last chunk takes whatever remains, which may be shorter than BufferSize.
        If (Buffer.Length - StartPos) < BufferSize Then
          arrContent(i) = Buffer.Substring(StartPos)
        Else
          arrContent(i) = Buffer.Substring(StartPos, BufferSize)
        End If
      Next i
      Return arrContent
    Catch Er As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show("Erreur : " & vbCrLf & Er.Message, "GetBufferString", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    ' Reached only after a caught error; callers see an empty array, which WriteXrdCadNorm treats
    ' as nothing to write.
    Return New String(-1) {}
  End Function

  ''' <summary>
  ''' Retourne le Buffer de données.
  ''' </summary>
  ''' <param name="XrdData">ArrayList des datas de l'Xrecord.</param>
  ''' <param name="sBufferLength">Size du buffer.</param>
  ''' <param name="sBufferStart">Position de départ.</param>
  Private Function SetBufferString(ByVal XrdData As ArrayList, ByVal sBufferLength As Integer, ByVal sBufferStart As Integer) As MemoryStream

    Dim mStream As New MemoryStream()
    Try
      For i As Integer = 0 To sBufferLength - 1
        ' Each chunk is encoded to UTF-8 on its own and appended, so the stream is the
        ' concatenation of the chunks in stored order.
        Dim tStream As Byte() = System.Text.Encoding.UTF8.GetBytes(XrdData.Item(i + sBufferStart).ToString)
        mStream.Write(tStream, 0, tStream.Length)
      Next
    Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show("Erreur : " & vbCrLf & eAutoCAD.Message, "SetBufferString", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    Return mStream
  End Function
  
  ''' <summary>
  ''' Ecrit le dernier Dataset Cad dans un fichier sur le repertoire User (appdata\local\...).
  ''' </summary>
  ''' <param name="MsData">Memory stream.</param>
  Private Sub WriteMemoryStreamToFile(ByVal MsData As System.IO.MemoryStream)
    Dim mBuffer As Byte()
    mBuffer = MsData.ToArray()
    ' The file name is fixed, so each failed read overwrites the previous dump.
    File.WriteAllBytes(MelviBex.CsFileFolder.AddDirSep(MelviBex.CsFileFolder.GetCurrentSupportPath()) & "DwgCadNormDataSet.xml", mBuffer)
  End Sub

#Region "CadNorm DataSet & DataTable"

  ''' <summary>
  ''' Retourne le Dataset Alias CadNorm.
  ''' </summary>
  Public Property DataSetCadNorm() As TelreNex.DsAcCadNorm
    Get
      Return m_DataSetCadNorm
    End Get
    Set(ByVal Value As TelreNex.DsAcCadNorm)
      m_DataSetCadNorm = Value
    End Set
  End Property

  ''' <summary>
  ''' Retourne le DataTable Alias des CadNorms.
  ''' DsAcCadNorm.CadNorm_Alias."CadNorm_Alias"
  ''' </summary>
  Public ReadOnly Property AliasDataRable() As TelreNex.DsAcCadNorm.CadNorm_AliasDataTable
    Get
      Return m_DataSetCadNorm.CadNorm_Alias
    End Get
  End Property

  ''' <summary>
  ''' Retourne la DataTable Groupe CadNorm "CadNorm_Groupe".
  ''' DsAcCadNorm.CadNorm_Groupe."CadNorm_Groupe"
  ''' </summary>
  Public ReadOnly Property GroupeDataRable() As TelreNex.DsAcCadNorm.CadNorm_GroupeDataTable
    Get
      Return m_DataSetCadNorm.CadNorm_Groupe
    End Get
  End Property

  ''' <summary>
  ''' Retourne la DataTable des Groupes CadNorm "CadNorm_Groupe_Alias".
  ''' DsAcCadNorm.CadNorm_Groupe_Alias."CadNorm_Groupe_Alias"
  ''' </summary>
  Public ReadOnly Property GroupeAliasDataRable() As TelreNex.DsAcCadNorm.CadNorm_Groupe_AliasDataTable
    Get
      Return m_DataSetCadNorm.CadNorm_Groupe_Alias
    End Get
  End Property

#End Region

  ''' <summary>
  ''' Indique si la dernière lecture de l'Xrecord a échoué.
  ''' </summary>
  Public ReadOnly Property ReadXrdAsError() As Boolean
    Get
      Return m_ReadXrdAsError
    End Get
  End Property

End Class
