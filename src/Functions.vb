''' <summary>
''' Fills Form1's tree with TV or radio channels read from an XML file beside the executable,
''' grouped under the values of a chosen column, and deletes the application's stored registry
''' settings; both report errors in a message box instead of throwing.
''' </summary>
Module Functions
    ''' <summary>
    ''' Returns True only when DeleteSetting succeeds. No return type is declared, so the Boolean
    ''' comes back as Object.
    ''' </summary>
    Public Function delRegKey(ByVal key As String)
        Dim result As Boolean = False
        Try
            DeleteSetting(key)
            result = True
        Catch ex As Exception
            MsgBox("Functions_delRegKey-Error: " & ex.Message & vbCr)
        End Try
        Return result
    End Function

    Public Sub DisplayChannels(ByVal display As String, ByVal type As String)
        Dim target As String = Nothing, previous As String = Nothing
        Try

            If type = "tv" Then
                type = "NOT LIKE '*radio*'"
                target = "tvchannels.xml"
                Form1.Text = Form1.appname & " : TV Channels - " & StrConv(display, VbStrConv.ProperCase)
            Else
                type = "NOT LIKE '*television*'"
                target = "radiochannels.xml"
                Form1.Text = Form1.appname & " : Radio Channels - " & StrConv(display, VbStrConv.ProperCase)
            End If
            Dim dataset As New DataSet
            dataset.ReadXml(Application.StartupPath & "\" & target)
            Form1.TreeView1.Nodes.Clear()
            Dim i As Integer = 0
            ' The sort on the display column, then channel, keeps equal group values adjacent,
            ' which the grouping loop depends on.
            Dim dtrow As DataRow() = dataset.Tables(0).Select("channel " & type, display & ", channel ASC")
            previous = ""
            ' An empty selection makes this throw, so the catch shows a message and the tree stays
            ' cleared.
            target = dtrow(0)(display)
            For i = 0 To dtrow.Length - 1
                If Not previous = target Then
                    target = dtrow(i)(display)
                    Form1.TreeView1.Nodes.Add(target, target)
                End If
                Form1.TreeView1.Nodes.Item(target).Nodes.Add(dtrow(i).Item("channel")).Tag = dtrow(i).Item("streamurl")
                ' previous looks one row ahead so that a parent node is added when the group
                ' changes; for example, groups A, A, B give parent A with two channels, then
                ' parent B.
                If i < dtrow.Length - 1 Then previous = dtrow(i + 1).Item(display)
            Next i
            Form1.TreeView1.Update()
        Catch ex As Exception
            MsgBox("Functions_DisplayChannels-Error: " & ex.Message & vbCr)
        End Try

    End Sub
End Module
