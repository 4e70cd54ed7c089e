''' <summary>
''' Turns one marker annotation from an annotation chart into a flat LesionData record.
''' collectLesionData passes the marker's comma-separated descriptor string to
''' extractFromDescriptors three times, once per category, to keep only the known terms of that
''' category. It then reads the treatment fields from the marker's name/value pairs and gathers each
''' biopsy annotation whose Tag equals the marker's Text. Missing name/value pairs fall back to "No"
''' or an empty string instead of Nothing.
''' </summary>
Public Class LesionDescriptorHelper
    Public Enum extractType
        Octant
        Position
        ClinicalImpression
    End Enum
    ''' <summary>
    ''' Returns the category terms that appear as whole comma-separated items, joined by ", " in the
    ''' order of the category list, not the input order. For example, "HSIL, Anterior ,Left
    ''' Anterior" with Octant gives "Left Anterior, Anterior". Matching is exact and case-sensitive,
    ''' so "anterior" is ignored, and "Left Anterior" does not also count as "Anterior".
    ''' </summary>
    Public Shared Function extractFromDescriptors(descriptors As String, type As extractType) As String
        ' Null or empty input gives an empty string, never Nothing.
        If String.IsNullOrEmpty(descriptors) Then
            Return ""
        End If
        Dim octants As New List(Of String)
        octants.Add("Left Anterior")
        octants.Add("Left Posterior")
        octants.Add("Left Lateral")
        octants.Add("Right Anterior")
        octants.Add("Right Posterior")
        octants.Add("Right Lateral")
        octants.Add("Anterior")
        octants.Add("Posterior")

        Dim positions As New List(Of String)
        positions.Add("Mid Canal to Verge")
        positions.Add("SCJ to Mid Canal")
        positions.Add("SCJ")
        positions.Add("Proximal PA")
        positions.Add("Distal PA")
        positions.Add("Verge")

        Dim clinicalImpressions As New List(Of String)
        clinicalImpressions.Add("Normal")
        clinicalImpressions.Add("Atypia")
        clinicalImpressions.Add("LSIL")
        clinicalImpressions.Add("HSIL")
        clinicalImpressions.Add("Cancer")
        clinicalImpressions.Add("Other")
        clinicalImpressions.Add("Benign")
        clinicalImpressions.Add("Cannot r/o invasive cancer")

        ' Stays empty for a value outside the enum, which makes the result an empty string.
        Dim search As New List(Of String)
        Select Case type
            Case extractType.Octant
                search = octants
            Case extractType.Position
                search = positions
            Case extractType.ClinicalImpression
                search = clinicalImpressions
        End Select
        ' Each piece is trimmed so the spaces around commas do not block the exact match below.
        Dim descriptorsArray As String() = descriptors.Split(","c)
        For i As Integer = 0 To descriptorsArray.Count - 1
            descriptorsArray(i) = descriptorsArray(i).Trim
        Next
        Dim result As String = ""
        ' Looping over the category list rather than the input means a term repeated in the input
        ' appears only once in the result.
        For Each item In search
            If descriptorsArray.Contains(item) Then
                If String.IsNullOrEmpty(result) Then
                    result = item
                Else
                    result = result & ", " & item
                End If
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Expects index to be within MarkerAnnotations. All three category fields come from the same
    ''' descriptor string.
    ''' </summary>
    Public Shared Function collectLesionData(currentAnn As SOAnnotationChart.AnnotationList, index As Integer) As LesionData
        Dim result As New LesionData
        result.LesionID = currentAnn.MarkerAnnotations(index).Text
        result.Octant = extractFromDescriptors(currentAnn.MarkerAnnotations(index).MarkerAnnotation.Descriptors.Descriptors, extractType.Octant)
        result.Position = extractFromDescriptors(currentAnn.MarkerAnnotations(index).MarkerAnnotation.Descriptors.Descriptors, extractType.Position)
        result.ClinicalImpression = extractFromDescriptors(currentAnn.MarkerAnnotations(index).MarkerAnnotation.Descriptors.Descriptors, extractType.ClinicalImpression)

        ' Treated is "Yes" only when this pair exists and is checked. An absent pair counts as
        ' "No".
        Dim listRecord As SOAnnotationChart.SummaryNameValuePair = currentAnn.MarkerAnnotations(index).MarkerAnnotation.nvPairList.Where(Function(n) n.controlName = "rbTreatmentArmTreatedYes").FirstOrDefault
        If listRecord Is Nothing Then
            result.Treated = "No"
        Else
            result.Treated = If(listRecord.Checked, "Yes", "No")
        End If
        Dim listRecordTxt As SOAnnotationChart.SummaryNameValuePair = currentAnn.MarkerAnnotations(index).MarkerAnnotation.nvPairList.Where(Function(n) n.controlName = "txtNotTreated").FirstOrDefault
        If listRecordTxt Is Nothing Then
            ' A missing reason pair falls back to "No", while a present pair passes its value
            ' through unchanged, even if it is empty.
            result.TreatedWhyNot = "No"
        Else
            result.TreatedWhyNot = listRecordTxt.value
        End If
        For Each item In currentAnn.BiopsyAnnotations

            ' Biopsies are linked to the lesion by Tag equal to the marker's Text. Others are
            ' skipped, and matches keep their order from BiopsyAnnotations.
            If item.Tag = currentAnn.MarkerAnnotations(index).Text Then
                Dim biop As New LesionData.Biopsy
                biop.BiopsyID = item.Text
                ' Histology is the raw descriptor string, not filtered through
                ' extractFromDescriptors.
                biop.Histology = item.BiopsyAnnotation.Descriptors.Descriptors
                Dim listRecord2 As SOAnnotationChart.SummaryNameValuePair = item.BiopsyAnnotation.nvPairList.Where(Function(n) n.controlName = "rbIndexLesionYes").FirstOrDefault
                If listRecord2 Is Nothing Then
                    biop.IndexLesion = "No"
                Else
                    biop.IndexLesion = If(listRecord2.Checked, "Yes", "No")
                End If
                Dim listRecord3 As SOAnnotationChart.SummaryNameValuePair = item.BiopsyAnnotation.nvPairList.Where(Function(n) n.controlName = "txtIndexLesionNumber").FirstOrDefault
                If listRecord3 Is Nothing Then
                    biop.IndexLesionNumber = ""
                Else
                    biop.IndexLesionNumber = listRecord3.value
                End If
                result.Biopsies.Add(biop)
            End If

        Next

        Return result
    End Function

    Public Class LesionData
        Public LesionID As String
        Public Octant As String
        Public Position As String
        Public ClinicalImpression As String
        Public Treated As String
        Public TreatedWhyNot As String
        ''' <summary>
        ''' Created with each LesionData, so collectLesionData can add biopsies without a null
        ''' check.
        ''' </summary>
        Public Biopsies As New List(Of Biopsy)
        Public Class Biopsy
            Public BiopsyID As String
            Public Histology As String
            Public IndexLesion As String
            Public IndexLesionNumber As String
        End Class
    End Class

End Class
