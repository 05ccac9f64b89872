' Builds and resets the navigation and display parts of the waveform form. Three tree-filling
' routines walk the loaded entries of PCDataFile and name each file node after the last
' backslash-separated part of its path. Under it they add a child node for each valid Alog, panel
' or BScan, with a comma-separated tag holding the file index and item index. Populate_File_View
' and Populate_ALog_TreeView both clear and refill Trv_Alogs, so whichever runs last decides its
' layout. The other methods store a selected node string, export the current A-scan and switch
' dual-view mode on or off.
Imports DevComponents.AdvTree
Partial Public Class Frm_Waveform
    Inherits System.Windows.Forms.Form

#Region "Public section"
#Region "Waveform Click Particular Group"
    ''' <summary>
    ''' Stores the given string in SelectedNode as it is, without checking that it matches any tree
    ''' node.
    ''' </summary>
    Public Sub Set_SelectedNode(ByVal Number As String)
        SelectedNode = Number
    End Sub
#End Region

    Public Sub export_waveform()
        ' The capture runs before the export, so Export_Alog receives ReportData only after
        ' Capture_ASCAN has been called with an empty first argument and 1.
        Capture_ASCAN("", 1)
        WordModule.Export_Alog(ReportData, False)
    End Sub

    ''' <summary>
    ''' Fills Trv_Alogs with one node per loaded file, each with exactly three group nodes: Alogs,
    ''' Panels and BScans.
    ''' </summary>
    Public Sub Populate_File_View()
        Dim j As Integer
        Dim l As Integer
        Dim SplitString() As String
        Dim Notename As String
        Dim FileNode As Node
        Dim Nd As Node
        Dim Temp As String
        Notename = ""
        ' Clearing first keeps repeated calls from adding duplicate file nodes.
        Trv_Alogs.Nodes.Clear()
        ' The upper bound is inclusive, so MaxNumberofDFDFiles itself is a valid PCDataFile index
        ' here.
        For l = 0 To MaxNumberofDFDFiles
            If PCDataFile(l).IsLoaded = True Then
                ' Only the last segment of the path is shown; for a path ending in
                ' "\data\run1.dfd" the node text is "run1.dfd".
                SplitString = Split(PCDataFile(l).Filename, "\")
                Notename = SplitString(SplitString.GetUpperBound(0))
                FileNode = New Node
                FileNode.Text = Notename
                ' The file node's tag is the plain integer file index, while leaf tags below are
                ' strings.
                FileNode.Tag = l
                Trv_Alogs.Nodes.Add(FileNode)


                Notename = "Alogs"
                Nd = New Node
                Nd.Text = Notename
                Nd.Tag = "F" & l
                ' The three groups must be added in this order because the loops below reach them
                ' by position: Nodes(0) for Alogs, Nodes(1) for Panels and Nodes(2) for BScans.
                FileNode.Nodes.Add(Nd, eTreeAction.Code)
                ' Index 0 of Alogs is skipped; numbering starts at 1 and runs to the array's upper
                ' bound.
                For j = 1 To PCDataFile(l).Alogs.GetUpperBound(0)
                    If PCDataFile(l).Alogs(j).IsValid = True Then
                        Nd = New Node
                        Notename = "Alog " + CStr(j)
                        Nd.Text = Notename
                        Nd.Tag = j
                        If PCDataFile(l).Alogs(j).IsValid = True Then
                            ' Leading spaces are trimmed, so a label made only of spaces counts as
                            ' empty and falls back to the default text.
                            Temp = PCDataFile(l).Alogs(j).Notes.Label.Value.TrimStart(" ")
                            If Temp.Length > 0 Then
                                ' For j = 5 and a label "  Weld A", the text becomes "5 - Weld A";
                                ' an empty label gives "5 - Alog 5".
                                Notename = CStr(j) + " - " + Temp
                                Nd.Text = Notename
                            Else
                                Notename = CStr(j) + " - " + "Alog " + CStr(j)
                                Nd.Text = Notename
                            End If
                            Nd.ImageIndex = 1
                        Else
                            Nd.ImageIndex = 0

                        End If
                        ' The tag "A,file,index" replaces the integer tag set earlier; for file 0
                        ' and Alog 5 it is "A,0,5".
                        Nd.Tag = "A," & l & "," & j
                        FileNode.Nodes(0).Nodes.Add(Nd, eTreeAction.Code)
                    End If
                Next
                ' The Panels group node gets no tag, unlike the Alogs group.
                Notename = "Panels"
                Nd = New Node
                Nd.Text = Notename
                FileNode.Nodes.Add(Nd, eTreeAction.Code)
                For j = 1 To PCDataFile(l).Panels.GetUpperBound(0)
                    If PCDataFile(l).Panels(j).IsValid = True Then
                        Nd = New Node
                        Notename = "Panel " + CStr(j)
                        Nd.Text = Notename
                        Nd.Tag = j
                        If PCDataFile(l).Panels(j).IsValid = True Then

                            Temp = PCDataFile(l).Panels(j).Notes.Label.Value.TrimStart(" ")
                            If Temp.Length > 0 Then
                                Notename = CStr(j) + " - " + Temp
                                Nd.Text = Notename
                            Else
                                Notename = CStr(j) + " - " + "Panel " + CStr(j)
                                Nd.Text = Notename
                            End If
                            ' Panel leaves are tagged "P,file,index", for example "P,1,3" for
                            ' panel 3 of file 1.
                            Nd.Tag = "P," & l & "," & j
                            Nd.ImageIndex = 1
                        Else
                            Nd.ImageIndex = 0
                        End If
                        FileNode.Nodes(1).Nodes.Add(Nd, eTreeAction.Code)
                    End If
                Next


                Notename = "BScans"
                Nd = New Node
                Nd.Text = Notename
                FileNode.Nodes.Add(Nd, eTreeAction.Code)
                ' This loop stops one short of the DFDBScan upper bound, so the last array element
                ' never gets a node.
                For j = 1 To PCDataFile(l).DFDBScan.GetUpperBound(0) - 1
                    If PCDataFile(l).DFDBScan(j).IsValid = True Then
                        Nd = New Node
                        Notename = "BScan " + CStr(j)
                        Nd.Text = Notename
                        Nd.Tag = j
                        If PCDataFile(l).DFDBScan(j).IsValid = True Then

                            Temp = PCDataFile(l).DFDBScan(j).Notes.Label.Value.TrimStart(" ")
                            If Temp.Length > 0 Then
                                Notename = CStr(j) + " - " + Temp
                                Nd.Text = Notename
                            Else
                                Notename = CStr(j) + " - " + "BScan " + CStr(j)
                                Nd.Text = Notename
                            End If
                            Nd.ImageIndex = 1
                        Else
                            Nd.ImageIndex = 0

                        End If
                        ' BScan leaves are tagged "B,file,index", matching the prefix style used
                        ' for Alogs and panels.
                        Nd.Tag = "B," & l & "," & j
                        FileNode.Nodes(2).Nodes.Add(Nd, eTreeAction.Code)
                    End If
                Next

            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills Trv_Alogs with Alogs only, split into range groups of 100 under each loaded file. Leaf
    ''' tags have no type prefix here: just "file,index".
    ''' </summary>
    Public Sub Populate_ALog_TreeView()

        Dim Max_A_Logs As Integer = 100
        Dim Notename As String
        Dim Max_Num_Alogs As Integer = MaxAlogs

        Trv_Alogs.Nodes.Clear()
        For k As Integer = 0 To MaxNumberofDFDFiles
            If PCDataFile(k).IsLoaded = True Then
                Dim SplitString() As String
                Dim FileName As String
                Dim FileNode As Node
                SplitString = Split(PCDataFile(k).Filename, "\")
                FileName = SplitString(SplitString.GetUpperBound(0))
                FileNode = New Node
                FileNode.Text = FileName
                Trv_Alogs.Nodes.Add(FileNode)
                '-------------------------------------------------------------------------------------------------
                For i As Integer = 0 To Max_Num_Alogs / Max_A_Logs - 1
                    ' The loop bound comes from MaxAlogs / 100 - 1, a floating-point division
                    ' converted to Integer; with MaxAlogs = 1000 it gives groups 0 to 9, labelled
                    ' "Alogs 1 To 100" up to "Alogs 901 To 1000". A group node is added even when
                    ' none of its Alogs are valid.
                    Notename = "Alogs " + CStr(i * Max_A_Logs + 1) + " To " + CStr((i + 1) * Max_A_Logs)
                    Dim Nd1 As Node = New Node
                    Nd1.Text = Notename
                    FileNode.Nodes.Add(Nd1, eTreeAction.Code)
                    For j As Integer = 1 To Max_A_Logs
                        ' The Alog index is i * 100 + j, so group i = 2 and j = 7 reads Alog 207.
                        If PCDataFile(k).Alogs(i * Max_A_Logs + j).IsValid = True Then
                            '--------------------------------------------------
                            Dim Nd As Node = New Node
                            Notename = "Alog " + CStr(i * Max_A_Logs + j)
                            Nd.Text = Notename
                            Nd.Tag = i * Max_A_Logs + j
                            If PCDataFile(k).Alogs(i * Max_A_Logs + j).IsValid = True Then
                                ' The label is used only when it is not exactly 25 spaces and not
                                ' empty. It is not trimmed here, so leading spaces stay in the
                                ' text, unlike in Populate_File_View.
                                If PCDataFile(k).Alogs(i * Max_A_Logs + j).Notes.Label.Value <> "                         " And PCDataFile(k).Alogs(i * Max_A_Logs + j).Notes.Label.Value.Length > 0 Then
                                    Notename = CStr(i * Max_A_Logs + j) + " - " + PCDataFile(k).Alogs(i * Max_A_Logs + j).Notes.Label.Value
                                    Nd.Text = Notename
                                Else
                                    Notename = CStr(i * Max_A_Logs + j) + " - " + "Alog " + CStr(i * Max_A_Logs + j)
                                    Nd.Text = Notename

                                End If
                                ' The tag "k,index" gives the file and Alog index, for example
                                ' "0,207".
                                Nd.Tag = CStr(k) + "," + CStr(i * Max_A_Logs + j)
                                Nd.ImageIndex = 1
                            Else
                                Nd.Tag = CStr(k) + "," + CStr(i * Max_A_Logs + j)
                                Nd.ImageIndex = 0


                            End If
                            '---------------------------------------------------
                            Nd1.Nodes.Add(Nd, eTreeAction.Code)
                        End If
                    Next
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills Trv_BScans with BScans in groups of 20 per loaded file, using the same "file,index"
    ''' tag form as the grouped Alog tree.
    ''' </summary>
    Public Sub Populate_BScan_TreeView()

        Dim BScans_Per_Group As Integer = 20
        Dim Notename As String
        Dim Max_Num_BScans As Integer = MaxBScans
        Trv_BScans.Nodes.Clear()
        ' Only PCDataFile(0) and PCDataFile(1) are visited, whatever MaxNumberofDFDFiles is.
        For k As Integer = 0 To 1
            If PCDataFile(k).IsLoaded = True Then
                Dim SplitString() As String
                Dim FileName As String
                Dim FileNode As Node
                SplitString = Split(PCDataFile(k).Filename, "\")
                FileName = SplitString(SplitString.GetUpperBound(0))
                FileNode = New Node
                FileNode.Text = FileName
                Trv_BScans.Nodes.Add(FileNode)
                '-------------------------------------------------------------------------------------------------
                For i As Integer = 0 To Max_Num_BScans / BScans_Per_Group - 1
                    ' With 20 per group, group i = 1 is labelled "BScan 21 To 40". The group count
                    ' comes from MaxBScans / 20 - 1, converted to Integer.
                    Notename = "BScan " + CStr(i * BScans_Per_Group + 1) + " To " + CStr((i + 1) * BScans_Per_Group)
                    Dim Nd1 As Node = New Node
                    Nd1.Text = Notename
                    FileNode.Nodes.Add(Nd1, eTreeAction.Code)
                    For j As Integer = 1 To BScans_Per_Group
                        ' The BScan index is i * 20 + j, so i = 1 and j = 3 reads DFDBScan(23).
                        If PCDataFile(k).DFDBScan(i * BScans_Per_Group + j).IsValid = True Then
                            '--------------------------------------------------
                            Dim Nd As Node = New Node
                            Notename = "BScan " + CStr(i * BScans_Per_Group + j)
                            Nd.Text = Notename
                            Nd.Tag = i * BScans_Per_Group + j
                            If PCDataFile(k).DFDBScan(i * BScans_Per_Group + j).IsValid = True Then
                                ' Only an exact 25-space label is treated as blank. Any other
                                ' label, including an empty one, replaces the text with "index -
                                ' label", while a blank label keeps the plain "BScan n" text with
                                ' no number prefix.
                                If PCDataFile(k).DFDBScan(i * BScans_Per_Group + j).Notes.Label.Value <> "                         " Then
                                    Notename = CStr(i * BScans_Per_Group + j) + " - " + PCDataFile(k).DFDBScan(i * BScans_Per_Group + j).Notes.Label.Value
                                    Nd.Text = Notename
                                End If
                                Nd.Tag = CStr(k) + "," + CStr(i * BScans_Per_Group + j)
                                Nd.ImageIndex = 1
                            Else
                                Nd.Tag = CStr(k) + "," + CStr(i * BScans_Per_Group + j)
                                Nd.ImageIndex = 0
                            End If
                            '---------------------------------------------------
                            Nd1.Nodes.Add(Nd, eTreeAction.Code)
                        End If
                    Next
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Turning dual mode on stores the flag and mode and hands layout to ArrangeDuelView.
    ''' DuelViewMode defaults to 0 when omitted.
    ''' </summary>
    Public Sub DuelViewModeChange(ByVal m_DuelModeActive As Boolean, Optional ByVal DuelViewMode As Integer = 0)
        If m_DuelModeActive = True Then
            DuelModeActive = True
            DuelViewModeSelected = DuelViewMode
            ArrangeDuelView(DuelViewMode)
        Else
            DuelModeActive = False
            ' Turning dual mode off hides viewports 2 to 5 and hides Lbl_ActiveText, leaving
            ' PictureBox1 as the only view.
            Pic_ViewPort2.Visible = False
            Pic_ViewPort3.Visible = False
            Pic_ViewPort4.Visible = False
            Pic_ViewPort5.Visible = False
            ' PictureBox1 is restored to a fixed 602 by 472 size at left 225, top 0, whatever
            ' layout ArrangeDuelView last applied.
            PictureBox1.Height = 472
            PictureBox1.Width = 602
            PictureBox1.Top = 0
            PictureBox1.Left = 225
            Lbl_ActiveText.Visible = False
        End If
    End Sub

#End Region

End Class
