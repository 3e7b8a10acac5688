' Saves and loads vehicle definitions as an XML document with a Vehicles root holding one Vehicle
' element per entry: name, axle count, type, and ten fixed weight/spacing pairs. WriteVehicleFile
' writes a collection out, leaving out internal vehicles. ReadVehicleFile parses such a file back
' into a Visual Basic Collection keyed by vehicle name. AppendVehicleWithCheck merges one vehicle
' into such a collection and asks the user before replacing an entry with the same name. The
' element names written here must match the Case labels on load, because unrecognised elements are
' ignored without notice.
Imports VB = Microsoft.VisualBasic

Public Module VehicleRoutines
    '==============================================================================
    '==============================================================================
    Public Sub WriteVehicleFile(ByVal FName As String, ByVal Vehicles As VB.Collection)
        Dim xmlFile As Xml.XmlTextWriter
        Dim CurrentVehicle As cls_Vehicle

        ' This constructor creates the file at FName, or overwrites it if it exists.
        xmlFile = New System.Xml.XmlTextWriter(FName, System.Text.Encoding.UTF8)
        'Start the Document
        xmlFile.Formatting = Xml.Formatting.Indented
        ' Passing False writes an XML declaration marked standalone="no".
        xmlFile.WriteStartDocument(False)
        xmlFile.WriteStartElement("Vehicles")

        ' Every item is cast to cls_Vehicle as it is enumerated, so an item of any other type
        ' throws InvalidCastException here.
        For Each CurrentVehicle In Vehicles
            ' Internal vehicles are never written, so reading the file back returns only the
            ' non-internal ones.
            If CurrentVehicle.bIsInternalVehicle = False Then
                xmlFile.WriteStartElement("Vehicle")
                xmlFile.WriteElementString("Name", CurrentVehicle.strVehicleName)
                ' The integer and double values are turned into text by Visual Basic's implicit
                ' conversion to String, because WriteElementString takes strings.
                xmlFile.WriteElementString("NumOfAxles", CurrentVehicle.iNoOfAxles)
                xmlFile.WriteElementString("Type", CurrentVehicle.strVehicleType)
                ' All ten axle slots are written whatever iNoOfAxles says, so both arrays need
                ' indices 0 to 9. For example, a 3-axle vehicle still writes Axle04 through Axle10
                ' from the array contents.
                xmlFile.WriteElementString("Axle01_Weight", CurrentVehicle.dblAxleWeightsIO(0))
                xmlFile.WriteElementString("Axle01_Spacing", CurrentVehicle.dblAxleSpacingIO(0))
                xmlFile.WriteElementString("Axle02_Weight", CurrentVehicle.dblAxleWeightsIO(1))
                xmlFile.WriteElementString("Axle02_Spacing", CurrentVehicle.dblAxleSpacingIO(1))
                xmlFile.WriteElementString("Axle03_Weight", CurrentVehicle.dblAxleWeightsIO(2))
                xmlFile.WriteElementString("Axle03_Spacing", CurrentVehicle.dblAxleSpacingIO(2))
                xmlFile.WriteElementString("Axle04_Weight", CurrentVehicle.dblAxleWeightsIO(3))
                xmlFile.WriteElementString("Axle04_Spacing", CurrentVehicle.dblAxleSpacingIO(3))
                xmlFile.WriteElementString("Axle05_Weight", CurrentVehicle.dblAxleWeightsIO(4))
                xmlFile.WriteElementString("Axle05_Spacing", CurrentVehicle.dblAxleSpacingIO(4))
                xmlFile.WriteElementString("Axle06_Weight", CurrentVehicle.dblAxleWeightsIO(5))
                xmlFile.WriteElementString("Axle06_Spacing", CurrentVehicle.dblAxleSpacingIO(5))
                xmlFile.WriteElementString("Axle07_Weight", CurrentVehicle.dblAxleWeightsIO(6))
                xmlFile.WriteElementString("Axle07_Spacing", CurrentVehicle.dblAxleSpacingIO(6))
                xmlFile.WriteElementString("Axle08_Weight", CurrentVehicle.dblAxleWeightsIO(7))
                xmlFile.WriteElementString("Axle08_Spacing", CurrentVehicle.dblAxleSpacingIO(7))
                xmlFile.WriteElementString("Axle09_Weight", CurrentVehicle.dblAxleWeightsIO(8))
                xmlFile.WriteElementString("Axle09_Spacing", CurrentVehicle.dblAxleSpacingIO(8))
                xmlFile.WriteElementString("Axle10_Weight", CurrentVehicle.dblAxleWeightsIO(9))
                xmlFile.WriteElementString("Axle10_Spacing", CurrentVehicle.dblAxleSpacingIO(9))
                ' Closes this Vehicle element before the next one starts.
                xmlFile.WriteEndElement()
            End If
        Next

        xmlFile.WriteEndElement() 'Closes Vehicles
        ' Closing flushes the buffered output and releases the file; until then the document may
        ' be incomplete on disk.
        xmlFile.Close()
        xmlFile = Nothing

    End Sub

    '==============================================================================
    '==============================================================================
    Public Function ReadVehicleFile(ByVal FName As String) As VB.Collection
        Dim rootNode As Xml.XmlElement
        Dim xmlFile As Xml.XmlDocument
        Dim xmlNode As Xml.XmlNode
        Dim SubNode As Xml.XmlNode
        Dim strNodeName As String

        Dim V As New VB.Collection   'return VehicleCollection
        Dim CurrentVehicle As cls_Vehicle

        xmlFile = New Xml.XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities that the file refers to.
        xmlFile.XmlResolver = Nothing
        Try
            ' A missing file or malformed XML throws here and goes to the Catch, which returns an
            ' empty collection.
            xmlFile.Load(FName)
            rootNode = xmlFile.DocumentElement
            ' Only direct children of the root are visited, and the root's own name is not
            ' checked. Children with any name other than Vehicle are skipped by the test below.
            For Each xmlNode In rootNode
                If xmlNode.Name = "Vehicle" Then
                    'Create a New Vehicle
                    CurrentVehicle = New cls_Vehicle

                    ' A Vehicle element with no children is still added, with whatever defaults a
                    ' new cls_Vehicle holds.
                    If xmlNode.HasChildNodes Then
                        For Each SubNode In xmlNode
                            strNodeName = SubNode.Name
                            ' Child order does not matter, a repeated element overwrites the
                            ' earlier value, and unlisted names fall through with no effect.
                            Select Case strNodeName
                                Case "Name"
                                    CurrentVehicle.strVehicleName = SubNode.InnerText
                                Case "NumOfAxles"
                                    ' CInt throws on text that is not numeric. That ends the whole
                                    ' load in the Catch and keeps only the vehicles added before
                                    ' it.
                                    CurrentVehicle.iNoOfAxles = CInt(SubNode.InnerText)
                                Case "Type"
                                    CurrentVehicle.strVehicleType = SubNode.InnerText

                                Case "Axle01_Weight"
                                    ' The array index is the element's number minus one:
                                    ' Axle07_Weight goes to index 6. Every slot is parsed through
                                    ' String2Single with the same extra arguments.
                                    CurrentVehicle.dblAxleWeightsIO(0) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle01_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(0) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle02_Weight"
                                    CurrentVehicle.dblAxleWeightsIO(1) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle02_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(1) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle03_Weight"
                                    CurrentVehicle.dblAxleWeightsIO(2) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle03_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(2) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle04_Weight"
                                    CurrentVehicle.dblAxleWeightsIO(3) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle04_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(3) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle05_Weight"
                                    CurrentVehicle.dblAxleWeightsIO(4) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle05_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(4) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle06_Weight"
                                    CurrentVehicle.dblAxleWeightsIO(5) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle06_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(5) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle07_Weight"
                                    CurrentVehicle.dblAxleWeightsIO(6) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle07_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(6) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle08_Weight"
                                    CurrentVehicle.dblAxleWeightsIO(7) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle08_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(7) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle09_Weight"
                                    CurrentVehicle.dblAxleWeightsIO(8) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle09_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(8) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle10_Weight"
                                    CurrentVehicle.dblAxleWeightsIO(9) = String2Single(SubNode.InnerText, 0, False)
                                Case "Axle10_Spacing"
                                    CurrentVehicle.dblAxleSpacingIO(9) = String2Single(SubNode.InnerText, 0, False)
                            End Select
                        Next
                    End If
                    ' The vehicle name is the key, and keys are compared without regard to letter
                    ' case. A second vehicle named "HS20" after "hs20" makes Add throw, which
                    ' stops loading at that point.
                    V.Add(CurrentVehicle, CurrentVehicle.strVehicleName)
                End If
            Next
        Catch ex As Exception
            ' Errors are reported to the user instead of being raised, so the caller always gets a
            ' collection, possibly partial or empty.
            MsgBox("A program error has occured.   " & vbCrLf & ex.Message & vbCrLf & "Vehicle file may not be completely loaded.", vbOKOnly, "RCB Designer Program Error")
        End Try
        Return V
    End Function

    '==============================================================================
    '==============================================================================
    Public Function AppendVehicleWithCheck(ByVal CurrentVehicleList As VB.Collection, ByVal VehicleToAdd As cls_Vehicle) As VB.Collection
        Dim PriorVehicle As cls_Vehicle
        Dim r As MsgBoxResult
        ' Because keys are unique ignoring case, this test matches at most one earlier entry.
        For Each PriorVehicle In CurrentVehicleList
            ' The name is compared without regard to letter case, as the collection key is.
            If String.Compare(VehicleToAdd.strVehicleName, PriorVehicle.strVehicleName, True) = 0 Then
                r = MsgBox(VehicleToAdd.strVehicleName & " already exists. Overwrite existing truck?", MsgBoxStyle.YesNo, "Load Truck Library")
                If r = MsgBoxResult.Yes Then
                    ' The earlier entry is removed by its own key, and the loop then goes on to
                    ' the Add below.
                    CurrentVehicleList.Remove(PriorVehicle.strVehicleName)
                Else
                    ' If the user declines, the list is returned unchanged and VehicleToAdd is
                    ' dropped.
                    Return CurrentVehicleList
                End If
            End If
        Next
        ' This is reached when there was no match or the user chose to overwrite. The new vehicle
        ' goes to the end, not into the removed entry's position. The caller's collection is
        ' changed in place as well as returned.
        CurrentVehicleList.Add(VehicleToAdd, VehicleToAdd.strVehicleName)
        Return CurrentVehicleList
    End Function

End Module
