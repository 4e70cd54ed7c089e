' Writes the values shown on this form back to the ASFORMPE table, one column per UPDATE
' statement. UpdateDoc reads each control, builds a SQL string that targets the row by Key, and
' runs it on the shared gcn_SO connection. The row for Key must already exist, or the updates
' change nothing. NewDoc decides whether the creation timestamp is written, and Saved is set only
' once every statement has run. Text goes through sanitize, checkbox and radio states become
' logical literals, and date fields are built by getUpdateDateString.
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports CategoryController

Partial Public Class frmASFORMPE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after every statement below has executed. Any exception stops the sequence
    ''' at that point and leaves the columns already updated in place. The error is then shown and
    ''' the function falls through to its default return of False without setting Saved.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        'Pull data from controls and push into the db doc

        Try
            ' Runs before any control is read, so whatever it changes in the Controls collection
            ' is what gets saved. Moving it below the updates would save the values as they stood
            ' before it ran.
            RBController.clearDisabledFields(Controls)
            Dim strSQL As String = ""
            ' One timestamp is captured so changedate, changetime and createdttm all describe the
            ' same instant, even though separate statements write them.
            Dim stamp As Date = Date.Now
            ' The date is passed as numeric parts to DATE(year,month,day) rather than as a
            ' formatted string, so the stored value does not depend on the machine's date format.
            ' Square brackets delimit string literals such as Key in this SQL dialect.
            strSQL = "UPDATE ASFORMPE SET changedate=DATE(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & ") WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' HH gives a 24-hour clock, so 2:05:09 PM is stored as [14:05:09].
            strSQL = "UPDATE ASFORMPE SET changetime=[" & stamp.ToString("HH:mm:ss") & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)

            'createdttm
            strSQL = "UPDATE ASFORMPE" _
                & " SET createdttm=DATETIME(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & "," & stamp.Hour.ToString & "," & stamp.Minute.ToString & "," & stamp.Second.ToString & ")" _
            & " WHERE doc_id=[" & Key & "]"
            ' The creation timestamp is written only when NewDoc is set. Re-saving an existing
            ' document keeps its original createdttm, while changedate and changetime are
            ' refreshed on every save.
            If NewDoc Then gcn_SO.Execute(strSQL)

            'studyid
            strSQL = "UPDATE ASFORMPE" _
                & " SET studyid = [" & sanitize(txtstudyid.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)

            'visitnum
            strSQL = "UPDATE ASFORMPE" _
                & " SET visitnum = " & If(String.IsNullOrEmpty(txtVisitNumber.Text) OrElse Not IsNumeric(txtVisitNumber.Text), "0", txtVisitNumber.Text) _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)

            'mdate
            strSQL = "UPDATE ASFORMPE SET mdate = " + mdlMain.getUpdateDateString(mtxtdate.Text, Key, False)
            gcn_SO.Execute(strSQL)

            ' Boolean.ToString gives "True" or "False", and its first letter forms the logical
            ' literal. A checked control therefore becomes (.T.) and an unchecked one (.F.). Every
            ' radio button below is saved the same way.
            strSQL = "UPDATE ASFORMPE" _
                & " SET rbpepcom = (." & rbpepcom.Checked.ToString.Substring(0, 1) & ".)" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET rbpeptarg = (." & rbpeptarg.Checked.ToString.Substring(0, 1) & ".)" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' Each radio button in a group gets its own column, so the row records the checked
            ' state of every button rather than a single choice code. If none is checked, every
            ' column in the group stores .F.
            strSQL = "UPDATE ASFORMPE SET rbpepno = (." & rbpepno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbsknor = (." & rbsknor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbskna = (." & rbskna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtskcom = [" & sanitize(txtskcom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            'heading
            strSQL = "UPDATE ASFORMPE SET rbheadnor = (." & rbheadnor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbheadna = (." & rbheadna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)

            ' Each section's comment box is saved right after its radio flags. Since each
            ' statement touches one column, order matters only on failure: columns before the
            ' failing statement are already written and those after it are not.
            strSQL = "UPDATE ASFORMPE SET txtheadcom = [" & sanitize(txtheadcom.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)

            'mouth
            strSQL = "UPDATE ASFORMPE SET rbmounor = (." & rbmounor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbmouna = (." & rbmouna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtmoucom = [" & sanitize(txtmoucom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            'neck
            strSQL = "UPDATE ASFORMPE SET rbnecnor = (." & rbnecnor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbnecna = (." & rbnecna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtneccom = [" & sanitize(txtneccom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' The remaining body sections repeat the same trio: two radio flags, then a sanitized
            ' comment column. Adding a section means adding all three statements with matching
            ' column and control names.
            strSQL = "UPDATE ASFORMPE SET rbausnor = (." & rbausnor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbausna = (." & rbausna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtauscom = [" & sanitize(txtauscom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbcarnor = (." & rbcarnor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbcarna = (." & rbcarna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtcarcom = [" & sanitize(txtcarcom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbabnnor = (." & rbabnnor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbabnna = (." & rbabnna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtabncom = [" & sanitize(txtabncom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbextnor = (." & rbextnor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbextna = (." & rbextna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtextcom = [" & sanitize(txtextcom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbanonor = (." & rbanonor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbanona = (." & rbanona.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtanocom = [" & sanitize(txtanocom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rblymnor = (." & rblymnor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rblymna = (." & rblymna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtlymcom = [" & sanitize(txtlymcom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' txtdisad is saved on its own, with no radio flags tied to it.
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtdisad = [" & sanitize(txtdisad.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' rbadvyes and rbadvno are stored independently like the pairs above. txtadvrep is
            ' saved whichever of them is checked.
            strSQL = "UPDATE ASFORMPE SET rbadvyes = (." & rbadvyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbadvno = (." & rbadvno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtadvrep = [" & sanitize(txtadvrep.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE" _
                & " SET txtcom = [" & sanitize(txtcom.Text) & "]" _
                & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)

            ' The vital-sign boxes are stored as sanitized text, unlike visitnum. Entries are kept
            ' as typed, and no numeric or range check happens here.
            strSQL = "UPDATE ASFORMPE SET txtHeight = [" & sanitize(txtHeight.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET txtTemp = [" & sanitize(txtTemp.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET txtWeight = [" & sanitize(txtWeight.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET txtPuls = [" & sanitize(txtPuls.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET txtRespR = [" & sanitize(txtRespR.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET txtBldPsys = [" & sanitize(txtBldPsys.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET txtBldPdia = [" & sanitize(txtBldPdia.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' These radio flags are saved separately from the value text above. Nothing here
            ' converts txtTemp or txtWeight when a different button is checked.
            strSQL = "UPDATE ASFORMPE SET rbtempF = (." & rbtempF.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbtempC = (." & rbtempC.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbwkg = (." & rbwkg.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbwlb = (." & rbwlb.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbpregy = (." & rbpregy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbpregn = (." & rbpregn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbpregna = (." & rbpregna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbpregrp = (." & rbpregrp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbpregrn = (." & rbpregrn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET rbpregri = (." & rbpregri.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' This is the same date helper as for mdate, called unqualified and with True as its
            ' third argument. Again, the row filter has to come from the returned text.
            strSQL = "UPDATE ASFORMPE SET pregtmperf= " + getUpdateDateString(pregtmperf.Text, Key, True)
            gcn_SO.Execute(strSQL)
            ' A combo box's Text is saved, meaning the displayed or typed text rather than a
            ' selected index or bound value.
            strSQL = "UPDATE ASFORMPE SET pregtsttyp = [" & sanitize(ddlPregTestType.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET pregperfby = [" & sanitize(ddlPregPerfBy.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' RichTextBox.Text returns plain text, so any formatting in the box is not stored.
            strSQL = "UPDATE ASFORMPE SET peperf = [" & sanitize(RichTextBox1.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASFORMPE SET exmnr1 = [" & sanitize(ddlExaminer1.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)

            ' Saved is set only after the last statement succeeds. A failure anywhere above leaves
            ' it unchanged.
            Saved = True
            Return True
        Catch ex As Exception
            ' The exception is not rethrown, so callers see only the False return. The message box
            ' shows the stack trace followed by the full exception text.
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString)
        End Try
    End Function

End Class
