' Saves annotation chart data for documents in the open folder to ADO tables and reads it back.
' AddDoc is the entry point. It stores the chart control in a module field and can ensure the
' folder has an "Ann Manager" document. It then finds or inserts the AllAnnotations row for the
' doc_id and passes it to UpdateDoc. UpdateDoc copies cytology values onto that row, then rebuilds
' four child tables by deleting the folder/document rows and inserting one row per item from the
' control. getCytologyFields and getAllLesionSets read the data back, and all methods share gcn_SO
' and g_ManagerApplication.
Imports ADODB
Module AllAnnotationsDAL


  ''' <summary>
  ''' Makes sure a folder holds an "Ann Manager" document. With no fld_id it uses the currently open
  ''' folder. Otherwise it looks up the non-deleted folder with that id. If the manager application
  ''' is missing, the folder is not open or not found, or the folder query throws, nothing is
  ''' created.
  ''' </summary>
  Public Sub CreateANNMANAGERXDOCRecord(Optional ByVal fld_id As String = "")
    Dim cmd As New Command
    Dim bCreate As Boolean
    Dim rs As New Recordset
    bCreate = False
    If g_ManagerApplication IsNot Nothing Then
      Dim newfolder As Object = Nothing
      Dim newdocuments As Object = Nothing

      Dim strWhere As String = ""
      Dim returnobject As Object = Nothing
      ' Get the new folder object.
      If String.IsNullOrEmpty(fld_id) Then
        If g_ManagerApplication.AllFolders.Folder.IsOpen Then
          newfolder = g_ManagerApplication.AllFolders.Folder
          newdocuments = newfolder.documents
        End If
      Else
        ' The filter is in the folder manager's own query syntax, not SQL: it excludes deleted
        ' folders and matches the id text inside single quotes.
        strWhere = ".NOT.DELETED().AND.FLD_ID='" & fld_id & "'"
        returnobject = g_ManagerApplication.NewFoldersQuery(strWhere, "DESCRIPT")
        Try
          ' A non-negative MoveFirst result is taken to mean a folder matched. Any exception from
          ' the query object ends the method silently.
          If returnobject.MoveFirst >= 0 Then
            newfolder = returnobject.Folder
            newdocuments = newfolder.documents
          End If
        Catch ex As System.Exception
          Return
        End Try

      End If
      ' End getting the new folder object.

      If newfolder Is Nothing = False Then
        Try
          ' A missing document shows up either as an exception from Locate or as a result with an
          ' empty Descript. Both cases set bCreate, so either one leads to a new document.
          Dim newdocument As Object = newdocuments.Locate("Ann Manager", 1)

          Dim description As String = newdocument.Descript
          If String.IsNullOrEmpty(description) Then
            bCreate = True
          End If
        Catch ex As System.Exception
          bCreate = True
        End Try
        If bCreate = True Then
          Dim strgri As String = g_ManagerApplication.SystemUtility.CreateGRI()
          ' The new document gets a fresh GRI, type ANNMANAGER and the description "Ann Manager".
          ' That is the name Locate searches for, so once it is flushed, later calls find it and
          ' do not add another.
          Dim annobject As Object = newdocuments.Add(strgri, "ANNMANAGER", "", "Ann Manager")
          If annobject Is Nothing = False Then
            annobject.flush()
          End If
        End If
      End If

    End If

  End Sub


  ''' <summary>
  ''' Returns False when there is no manager application or no open folder, otherwise whatever
  ''' UpdateDoc returns. The return type is implicit Object. The control must be stored before
  ''' anything else, because UpdateDoc and the four child-table methods read it from the module
  ''' field.
  ''' </summary>
  Public Function AddDoc(doc_id As String, doctype As String, SOAnnotationChartControl1 As SOAnnotationChartControl.SOAnnotationChartControl, Optional createAnnManager As Boolean = True)
    _SOAnnotationChartControl1 = SOAnnotationChartControl1
    Dim cmd As New Command
    Dim rs As New Recordset
    Dim newfolder As Object
    ' OrElse short-circuits, so AllFolders is never touched when g_ManagerApplication is Nothing.
    If (g_ManagerApplication IsNot Nothing) = False OrElse g_ManagerApplication.AllFolders.Folder.IsOpen = False Then
      Return False
    Else
      newfolder = g_ManagerApplication.AllFolders.Folder
      Dim fld_id As String = newfolder.fld_id
      ' A client-side cursor is set on the shared connection before each keyset/optimistic
      ' recordset opens. The same pattern repeats before every Open in this module.
      gcn_SO.CursorLocation = CursorLocationEnum.adUseClient

      If createAnnManager = True Then
        ' Called without a fld_id, so it works on the same open folder whose fld_id is used below.
        CreateANNMANAGERXDOCRecord()
      End If

      cmd.ActiveConnection = gcn_SO
      cmd.CommandText = "select * from AllAnnotations where DOC_ID=?"
      cmd.Parameters.Append(CreateIdParameter(cmd, "DOC_ID", doc_id))
      rs.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
      ' An existing row is updated in place. Its FLD_ID and CreateDt are kept, and only doctype
      ' and the cytology columns change. The child tables are still keyed by the current folder's
      ' fld_id.
      If rs.EOF = False Then
        Dim updated As Boolean = UpdateDoc(rs, fld_id, doc_id, doctype)
        rs.Close()
        Return updated
      Else
        rs.Close()
        rs = New Recordset
        gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
        ' The insert path opens the whole table as a recordset so AddNew can be used. After the
        ' first Update the recordset stays on the new row, so UpdateDoc's second Update writes the
        ' cytology values into that same row.
        rs.Open("AllAnnotations", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
        rs.AddNew()
        rs.Fields("FLD_ID").Value = fld_id
        rs.Fields("DOC_ID").Value = doc_id
        rs.Fields("DocType").Value = doctype
        ' CreateDt is written as text in shortDateFormat plus 24-hour time. getAllLesionSets later
        ' reads it back into a DateTime and sorts on it, so the format must stay convertible.
        rs.Fields("CreateDt").Value = Date.Now.ToString(shortDateFormat & " HH:mm:ss")
        rs.Update()
        Dim saved As Boolean = UpdateDoc(rs, fld_id, doc_id, doctype)
        rs.Close()
        Return saved
      End If
    End If
  End Function

  ''' <summary>
  ''' Builds a fixed-length char input parameter. Nothing becomes an empty string, and the size is
  ''' the text length but never below 1, so an empty id still gets a size-1 parameter; for example,
  ''' "AB12" gives adChar of size 4.
  ''' </summary>
  Private Function CreateIdParameter(cmd As Command, name As String, value As String) As Parameter
    Dim text As String = If(value, "")
    Return cmd.CreateParameter(name, DataTypeEnum.adChar, ParameterDirectionEnum.adParamInput, Math.Max(1, text.Length), text)
  End Function

  ''' <summary>
  ''' Removes every row for one folder/document pair so callers can re-insert the complete current
  ''' set. Only the ids are bound as parameters. The table name is concatenated into the SQL, so
  ''' callers pass fixed table names.
  ''' </summary>
  Private Sub DeleteByFolderAndDoc(tableName As String, fld_id As String, doc_id As String)
    Dim cmd As New Command
    cmd.ActiveConnection = gcn_SO
    cmd.CommandText = "DELETE FROM " & tableName & " WHERE fld_id=? AND doc_id=?"
    cmd.Parameters.Append(CreateIdParameter(cmd, "FLD_ID", fld_id))
    cmd.Parameters.Append(CreateIdParameter(cmd, "DOC_ID", doc_id))
    cmd.Execute()
  End Sub

  ''' <summary>
  ''' Chart control set by AddDoc and read by UpdateDoc and the four child-table writers. It is
  ''' Nothing until AddDoc has run.
  ''' </summary>
  Private _SOAnnotationChartControl1 As SOAnnotationChartControl.SOAnnotationChartControl
  ''' <summary>
  ''' The caller must pass a recordset positioned on the target AllAnnotations row. The method
  ''' returns True once everything is written, and any database exception passes up to AddDoc's
  ''' caller.
  ''' </summary>
  Private Function UpdateDoc(rsData As Recordset, fld_id As String, doc_id As String, docType As String) As Boolean
    rsData.Fields("doctype").Value = docType
    Dim CytologyFields As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields
    CytologyFields = _SOAnnotationChartControl1.getCytologyFields()
    Dim t As Type = CytologyFields.GetType
    ' Every public property of CytologyFields is written to the column with the same name. A
    ' property added without a matching column makes Fields(name) throw. Property order does not
    ' matter because each value is assigned by name.
    Dim myPropertyInfo As System.Reflection.PropertyInfo() = t.GetProperties
    For Each info As System.Reflection.PropertyInfo In myPropertyInfo
      Debug.WriteLine("Name: " & info.Name)
      rsData.Fields(info.Name).Value = info.GetValue(CytologyFields, Nothing)
    Next
    ' The main row is saved before the child tables are rebuilt. If a later child write fails, the
    ' cytology values are already stored.
    rsData.Update()

    ' Each writer deletes and then re-inserts its table. Because of that, the child rows always
    ' mirror the control's current annotation list, and stale lesions or biopsies disappear.
    updateLesionAnnotations(fld_id, doc_id)
    updateLesionAnnotationsPVs(fld_id, doc_id)
    updateBiopsyAnnotations(fld_id, doc_id)
    updateBiopsyAnnotationsPVs(fld_id, doc_id)
    Return True
  End Function

  ''' <summary>
  ''' Reads the cytology values of the first AllAnnotations row for doc_id. If no row matches, it
  ''' returns a default-constructed CytologyFields. The columns are listed explicitly here, unlike
  ''' the reflection-based write, so a new property has to be added in both places. The id parameter
  ''' is a fixed 24-character char, unlike CreateIdParameter.
  ''' </summary>
  Public Function getCytologyFields(doc_id As String)
    Dim CytologyFields As New SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields
    Dim cmd As New ADODB.Command
    cmd.ActiveConnection = gcn_SO
    cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", DataTypeEnum.adChar, ParameterDirectionEnum.adParamInput, 24, doc_id))
    cmd.CommandText = "select * from AllAnnotations where DOC_ID=?"
    Dim rs As Recordset
    rs = cmd.Execute
    If rs.EOF = False Then
      CytologyFields.cbcrneg = rs.Fields("cbcrneg").Value
      CytologyFields.cbcrascus = rs.Fields("cbcrascus").Value
      CytologyFields.cbcrasch = rs.Fields("cbcrasch").Value
      CytologyFields.cbcrlsil = rs.Fields("cbcrlsil").Value
      CytologyFields.cbcrhsil = rs.Fields("cbcrhsil").Value
      CytologyFields.cbcrhpv = rs.Fields("cbcrhpv").Value
      CytologyFields.cbcrcancer = rs.Fields("cbcrcancer").Value
      CytologyFields.cbcrunsat = rs.Fields("cbcrunsat").Value
      CytologyFields.cbcrother = rs.Fields("cbcrother").Value
      CytologyFields.txtcrother = rs.Fields("txtcrother").Value

      CytologyFields.cbacrneg = rs.Fields("cbacrneg").Value
      CytologyFields.cbacrascus = rs.Fields("cbacrascus").Value
      CytologyFields.cbacrasch = rs.Fields("cbacrasch").Value
      CytologyFields.cbacrlsil = rs.Fields("cbacrlsil").Value
      CytologyFields.cbacrhsil = rs.Fields("cbacrhsil").Value
      CytologyFields.cbacrhpv = rs.Fields("cbacrhpv").Value
      CytologyFields.cbacrcancr = rs.Fields("cbacrcancr").Value
      CytologyFields.cbacrunsat = rs.Fields("cbacrunsat").Value
      CytologyFields.cbacrother = rs.Fields("cbacrother").Value
      CytologyFields.txtacrothr = rs.Fields("txtacrothr").Value

      CytologyFields.cbmpnoadd = rs.Fields("cbmpnoadd").Value
      CytologyFields.cbmpr6mhra = rs.Fields("cbmpr6mhra").Value
      CytologyFields.cbmpr3mhra = rs.Fields("cbmpr3mhra").Value
      CytologyFields.cbmpsusci = rs.Fields("cbmpsusci").Value
      CytologyFields.cbmpsuscp = rs.Fields("cbmpsuscp").Value
      CytologyFields.cbmp48irci = rs.Fields("cbmp48irci").Value
      CytologyFields.cbmp48ircp = rs.Fields("cbmp48ircp").Value
      CytologyFields.cbmp48hei = rs.Fields("cbmp48hei").Value
      CytologyFields.cbmp48hep = rs.Fields("cbmp48hep").Value
      CytologyFields.cbmporai = rs.Fields("cbmporai").Value
      CytologyFields.cbmporap = rs.Fields("cbmporap").Value
      CytologyFields.cbmp48afui = rs.Fields("cbmp48afui").Value
      CytologyFields.cbmp48afup = rs.Fields("cbmp48afup").Value
      CytologyFields.cbmp85fui = rs.Fields("cbmp85fui").Value
      CytologyFields.cbmp85fup = rs.Fields("cbmp85fup").Value
      CytologyFields.cbmp8im5i = rs.Fields("cbmp8im5i").Value
      CytologyFields.cbmp8im5p = rs.Fields("cbmp8im5p").Value
      CytologyFields.txtmpcom = rs.Fields("txtmpcom").Value
      CytologyFields.cbmprdhrr = rs.Fields("cbmprdhrr").Value
    End If

    Return CytologyFields
  End Function

  ''' <summary>
  ''' Rebuilds Biopsyannotations for the folder/document from the control's current annotation list,
  ''' converted by getBiopsyFields. For each item it opens a fresh table recordset, adds one row and
  ''' closes it.
  ''' </summary>
  Private Function updateBiopsyAnnotations(fld_id As String, doc_id As String)
    DeleteByFolderAndDoc("Biopsyannotations", fld_id, doc_id)
    Dim mySOAnnotationChart As SOAnnotationChart = _SOAnnotationChartControl1.getSOAnnotationChartInstance()
    Dim list As SOAnnotationChart.AnnotationList = mySOAnnotationChart.getAnnotationList()
    Dim finalBiopsyFields As List(Of SOAnnotationChartControl.SOAnnotationChartControl.BiopsyFields)
    finalBiopsyFields = _SOAnnotationChartControl1.getBiopsyFields(list)
    For Each biopsyField As SOAnnotationChartControl.SOAnnotationChartControl.BiopsyFields In finalBiopsyFields
      Dim rs As New Recordset
      gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
      rs.Open("Biopsyannotations", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
      rs.AddNew()
      rs.Fields("FLD_ID").Value = fld_id
      rs.Fields("DOC_ID").Value = doc_id
      ' BioID identifies the biopsy. LesionID and ilesionid link it to the lesion rows written by
      ' updateLesionAnnotations for the same pair.
      rs.Fields("BioID").Value = biopsyField.BioID
      rs.Fields("LesionID").Value = biopsyField.LesionID

      rs.Fields("hisBen").Value = biopsyField.hisBen
      rs.Fields("hisNInvCan").Value = biopsyField.hisNInvCan
      rs.Fields("hisOther").Value = biopsyField.hisOther
      rs.Fields("hisLSIL").Value = biopsyField.hisLSIL
      rs.Fields("hisCancer").Value = biopsyField.hisCancer
      rs.Fields("hisHSIL").Value = biopsyField.hisHSIL
      rs.Fields("hisUnsat").Value = biopsyField.hisUnsat

      rs.Fields("adtnlDesc").Value = biopsyField.adtnlDesc
      rs.Fields("ilesionid").Value = biopsyField.iLesionID
      rs.Fields("sentto").Value = biopsyField.sentTo
      rs.Fields("octant").Value = biopsyField.octant
      ' The field holding the location value is stored in the proxtoscj column.
      rs.Fields("proxtoscj").Value = biopsyField.location
      ' resultdt is assigned only when a result date is present. A blank date leaves the column at
      ' its default instead of writing an empty string.
      If Not String.IsNullOrEmpty(biopsyField.resultDate) Then
        rs.Fields("resultdt").Value = biopsyField.resultDate
      End If
      rs.Update()
      rs.Close()
    Next

  End Function

  ''' <summary>
  ''' Rebuilds Lesionannotationspvs from getLesionTableView called with True. Unlike
  ''' Lesionannotations, the two booleans here are stored as "Yes"/"No" text.
  ''' </summary>
  Private Function updateLesionAnnotationsPVs(fld_id As String, doc_id As String) As Boolean
    DeleteByFolderAndDoc("Lesionannotationspvs", fld_id, doc_id)
    Dim mySOAnnotationChart As SOAnnotationChart = _SOAnnotationChartControl1.getSOAnnotationChartInstance()
    Dim list As SOAnnotationChart.AnnotationList = mySOAnnotationChart.getAnnotationList()
    Dim finalLesionFields As List(Of SOAnnotationChartControl.SOAnnotationChartControl.LesionTableView)
    finalLesionFields = _SOAnnotationChartControl1.getLesionTableView(list, True)

    For Each lesionField As SOAnnotationChartControl.SOAnnotationChartControl.LesionTableView In finalLesionFields


      Dim rs As New Recordset
      gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
      rs.Open("Lesionannotationspvs", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
      rs.AddNew()
      rs.Fields("FLD_ID").Value = fld_id
      rs.Fields("DOC_ID").Value = doc_id

      rs.Fields("LesionID").Value = lesionField.LesionID
      rs.Fields("ILesionID").Value = lesionField.IndexLesionID
      rs.Fields("Octant").Value = lesionField.Octant
      rs.Fields("ProxToSCJ").Value = lesionField.ProximityToSCJ
      rs.Fields("ClinImp").Value = lesionField.ClinicalImpression
      ' For example, LesionBiopsied = True is stored as "Yes", and False as "No".
      rs.Fields("LesBiop").Value = If(lesionField.LesionBiopsied, "Yes", "No")
      rs.Fields("IfInTre").Value = If(lesionField.TreatedIfInTreatmentArm, "Yes", "No")
      rs.Fields("IfNotTreW").Value = lesionField.IfNotTreatedWhy

      rs.Update()
      rs.Close()
    Next

  End Function
  ''' <summary>
  ''' Rebuilds Biopsyannotationspvs from getBiopsyTableView called with True. BiopsyID goes into
  ''' BioID, and IfInTre uses the same "Yes"/"No" text. resultdt follows the same skip-if-empty rule
  ''' as updateBiopsyAnnotations.
  ''' </summary>
  Private Function updateBiopsyAnnotationsPVs(fld_id As String, doc_id As String) As Boolean
    DeleteByFolderAndDoc("Biopsyannotationspvs", fld_id, doc_id)
    Dim mySOAnnotationChart As SOAnnotationChart = _SOAnnotationChartControl1.getSOAnnotationChartInstance()
    Dim list As SOAnnotationChart.AnnotationList = mySOAnnotationChart.getAnnotationList()
    Dim finalBiopsyFields As List(Of SOAnnotationChartControl.SOAnnotationChartControl.BiopsyTableView)
    finalBiopsyFields = _SOAnnotationChartControl1.getBiopsyTableView(list, True)
    For Each biopsyField As SOAnnotationChartControl.SOAnnotationChartControl.BiopsyTableView In finalBiopsyFields

      Dim rs As New Recordset
      gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
      rs.Open("Biopsyannotationspvs", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
      rs.AddNew()
      rs.Fields("FLD_ID").Value = fld_id
      rs.Fields("DOC_ID").Value = doc_id

      rs.Fields("BioID").Value = biopsyField.BiopsyID
      rs.Fields("LesionID").Value = biopsyField.LesionID
      rs.Fields("ILesionID").Value = biopsyField.IndexLesionID
      rs.Fields("Octant").Value = biopsyField.Octant
      rs.Fields("ProxToSCJ").Value = biopsyField.ProximityToSCJ
      rs.Fields("ClinImp").Value = biopsyField.ClinicalImpression

      rs.Fields("HistRes").Value = biopsyField.BiopsyHistologyResult

      rs.Fields("IfInTre").Value = If(biopsyField.TreatedIfInTreatmentArm, "Yes", "No")
      rs.Fields("sentto").Value = biopsyField.BiopsySentTo
      If Not String.IsNullOrEmpty(biopsyField.BiopsyResultDate) Then
        rs.Fields("resultdt").Value = biopsyField.BiopsyResultDate
      End If
      rs.Update()
      rs.Close()
    Next

  End Function

  ''' <summary>
  ''' Rebuilds Lesionannotations with one row per LesionFields item from getLesionFields. Each
  ''' property is copied to its shortened column name, and LesionBiopsied goes into lbioped as its
  ''' raw value rather than "Yes"/"No".
  ''' </summary>
  Private Function updateLesionAnnotations(fld_id As String, doc_id As String) As Boolean
    DeleteByFolderAndDoc("Lesionannotations", fld_id, doc_id)
    Dim mySOAnnotationChart As SOAnnotationChart = _SOAnnotationChartControl1.getSOAnnotationChartInstance()
    Dim list As SOAnnotationChart.AnnotationList = mySOAnnotationChart.getAnnotationList()
    Dim finalLesionFields As List(Of SOAnnotationChartControl.SOAnnotationChartControl.LesionFields)
    finalLesionFields = _SOAnnotationChartControl1.getLesionFields(list)

    For Each lesionField As SOAnnotationChartControl.SOAnnotationChartControl.LesionFields In finalLesionFields


      Dim rs As New Recordset
      gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
      rs.Open("Lesionannotations", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
      rs.AddNew()
      rs.Fields("FLD_ID").Value = fld_id
      rs.Fields("DOC_ID").Value = doc_id

      rs.Fields("LesionID").Value = lesionField.LesionID
      rs.Fields("iLesionID").Value = lesionField.iLesionID
      rs.Fields("isIndex").Value = lesionField.isIndex
      rs.Fields("treated").Value = lesionField.treated
      rs.Fields("whyntreat").Value = lesionField.whyntreat
      ' The oct* values fill one column per octant position, and the loc* values fill one column
      ' per location choice.
      rs.Fields("octPoster").Value = lesionField.octPoster
      rs.Fields("octAnt").Value = lesionField.octAnt
      rs.Fields("octLAnt").Value = lesionField.octLAnt
      rs.Fields("octRAnt").Value = lesionField.octRAnt
      rs.Fields("octLPost").Value = lesionField.octLPost
      rs.Fields("octRPost").Value = lesionField.octRPost
      rs.Fields("octLLat").Value = lesionField.octLLat
      rs.Fields("octRLat").Value = lesionField.octRLat
      rs.Fields("locSCJ").Value = lesionField.locSCJ
      rs.Fields("locDistPA").Value = lesionField.locDistPA
      rs.Fields("locSCJMCan").Value = lesionField.locSCJMCan
      rs.Fields("locVerge").Value = lesionField.locVerge
      rs.Fields("locMCanVer").Value = lesionField.locMCanVer
      rs.Fields("locProxPA").Value = lesionField.locProxPA
      rs.Fields("ciNorm").Value = lesionField.ciNorm
      rs.Fields("ciLSIL").Value = lesionField.ciLSIL
      rs.Fields("ciCancer").Value = lesionField.ciCancer
      rs.Fields("ciBenign").Value = lesionField.ciBenign
      rs.Fields("cicannotin").Value = lesionField.cicannotin
      rs.Fields("ciAtypia").Value = lesionField.ciAtypia
      rs.Fields("ciHSIL").Value = lesionField.ciHSIL
      rs.Fields("ciOther").Value = lesionField.ciOther
      rs.Fields("conFlat").Value = lesionField.conFlat
      rs.Fields("conRaised").Value = lesionField.conRaised
      rs.Fields("conVerruc").Value = lesionField.conVerruc
      rs.Fields("conThick").Value = lesionField.conThick
      rs.Fields("conGran").Value = lesionField.conGran
      rs.Fields("conWartPap").Value = lesionField.conWartPap
      rs.Fields("conMicrPap").Value = lesionField.conMicrPap
      rs.Fields("conUlcer").Value = lesionField.conUlcer
      rs.Fields("vasPunc").Value = lesionField.vasPunc
      rs.Fields("vasMosPat").Value = lesionField.vasMosPat
      rs.Fields("vasStriVes").Value = lesionField.vasStriVes
      rs.Fields("vasWartVes").Value = lesionField.vasWartVes
      rs.Fields("vasAbnVes").Value = lesionField.vasAbnVes
      rs.Fields("vasFriable").Value = lesionField.vasFriable
      rs.Fields("metNorSqu").Value = lesionField.metNorSqu
      rs.Fields("metAtypMet").Value = lesionField.metAtypMet
      rs.Fields("metAtypCl").Value = lesionField.metAtypCl
      rs.Fields("metLacMet").Value = lesionField.metLacMet
      rs.Fields("metEpiHony").Value = lesionField.metEpiHony
      rs.Fields("borDist").Value = lesionField.borDist
      rs.Fields("borIndist").Value = lesionField.borIndist
      rs.Fields("borHeapUp").Value = lesionField.borHeapUp
      rs.Fields("lugNeg").Value = lesionField.lugNeg
      rs.Fields("lugPart").Value = lesionField.lugPart
      rs.Fields("lugPos").Value = lesionField.lugPos
      rs.Fields("lugNotDone").Value = lesionField.lugNotDone
      rs.Fields("colAceto").Value = lesionField.colAceto
      rs.Fields("colLeuko").Value = lesionField.colLeuko
      rs.Fields("colHyper").Value = lesionField.colHyper
      rs.Fields("colEryth").Value = lesionField.colEryth
      rs.Fields("adtnlDesc").Value = lesionField.adtnlDesc
      rs.Fields("lbioped").Value = lesionField.LesionBiopsied
      rs.Update()
      rs.Close()
    Next
  End Function
  ''' <summary>
  ''' Container for a list of entries, each pairing a control name and a diagram index with that
  ''' control's serialized annotations as a string.
  ''' </summary>
  Class SerializedAnnotationsByCallingControlList
    Property serializedAnnotationsByCallingControlList As New List(Of SerializedAnnotationsByCallingControl)
  End Class
  Class SerializedAnnotationsByCallingControl


    Property controlName As String
    Property serializedAnnotations As String

    Property diagramIndex As String

  End Class

  ''' <summary>
  ''' Lists the annotation sets saved for the open folder, newest first by createdt. Each row
  ''' becomes a LesionSet with its own date and display text. The method returns an empty list when
  ''' there is no manager application, the folder is closed, or no rows exist.
  ''' </summary>
  Function getAllLesionSets() As List(Of LesionSet)
    Dim result As New List(Of LesionSet)
    Dim cmd As New Command
    Dim rs As New Recordset
    Dim newfolder As Object
    If (g_ManagerApplication IsNot Nothing) = False OrElse g_ManagerApplication.AllFolders.Folder.IsOpen = False Then
      Return result
    Else
      newfolder = g_ManagerApplication.AllFolders.Folder
      Dim fld_id As String = newfolder.fld_id
      gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
      cmd.ActiveConnection = gcn_SO
      cmd.CommandText = "select * from AllAnnotations where fld_id=? ORDER BY createdt desc"
      cmd.Parameters.Append(CreateIdParameter(cmd, "FLD_ID", fld_id))
      rs.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
      If rs.EOF = False Then
        While rs.EOF = False
          Dim lesionset As New LesionSet

          lesionset.dateTime = rs.Fields("CreateDt").Value
          ' Doctype and doc_id are trimmed because char columns come back padded to their full
          ' width.
          lesionset.values.doctype = rs.Fields("Doctype").Value.trim
          lesionset.values.doc_id = rs.Fields("doc_id").Value.trim
          ' The display text is the date in shortDateFormat, " - ", and then either the add-in
          ' name from the registry or the raw doctype.
          lesionset.display = lesionset.dateTime.ToString(shortDateFormat) + " - " + getDocTypeNameFromRegistry(lesionset.values.doctype.Trim)
          result.Add(lesionset)
          rs.MoveNext()
        End While
        rs.Close()
      End If
    End If
    Return result
  End Function
  ''' <summary>
  ''' Finds the display name in two registry steps. First the doctype maps to a GUID under
  ''' ViewerDoctypes. Then that GUID's add-in entry gives Name under Language\0409, the US English
  ''' locale. The method falls back to the doctype when either value is missing or the registry read
  ''' throws.
  ''' </summary>
  Private Function getDocTypeNameFromRegistry(doctype As String)
    Try
      Dim value As String = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\SecondOpinionAddIns\ViewerDoctypes\" & doctype, "GUID", Nothing)
      If value Is Nothing = False Then
        Dim newvalue As String = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\SecondOpinionAddIns\AddIns\" & value & "\Language\0409", "Name", Nothing)
        If newvalue Is Nothing = False Then
          Return newvalue
        End If
      End If
    Catch ex As System.Exception
      'not available; return doctype
    End Try
    Return doctype
  End Function
  ''' <summary>
  ''' One entry per AllAnnotations row. display is the text shown to the user, and values carries
  ''' the doctype and doc_id needed to load that set.
  ''' </summary>
  Class LesionSet
    Property dateTime As DateTime
    Property display As String
    Property values As New LesionSetValues
  End Class
  Class LesionSetValues
    Property doctype As String
    Property doc_id As String
  End Class
End Module
