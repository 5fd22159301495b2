''' <summary>
''' Finds which drawings (.idw) in the active Inventor project's workspace reference the document
''' that is active in Inventor. getdocandref records that document's full path and the workspace
''' folder, then hands over to catchall2d, which collects every drawing below the folder and resets
''' the count, list and progress bar. When deep is True, each drawing goes to getappre, which opens
''' it through the Apprentice server and compares each referenced file's full name with the stored
''' path, listing matches on Form1. Module fields carry the target path, counts and progress between
''' these calls, so getdocandref must run first.
''' </summary>
Module Find_2d_ref
    Public ivproject As Inventor.DesignProject
    Public startfolder As String
    Public drwname As String = Nothing
    Public iv3dname As String = Nothing
    Public drwfound As Integer = 0
    Public tref As Integer = 0
    Public filetoopen As String = Nothing
    ''' <summary>
    ''' Progress position, which rises only for drawings that open, so skipped template paths and
    ''' failed opens leave it short of icallmax.
    ''' </summary>
    Public icall As Integer = 1
    Public icallmax As Integer = 0
    Public Sub getdocandref(deep As Boolean)
        iv3dname = Form1.inventorApp.ActiveDocument.FullFileName
        ivproject = Form1.inventorApp.DesignProjectManager.ActiveDesignProject
        startfolder = ivproject.WorkspacePath
        catchall2d(startfolder, deep)
    End Sub
    Public Sub catchall2d(path As String, deep As Boolean)
        ' Searches every subfolder; a missing or unreadable folder raises here and nothing in this
        ' sub catches it.
        Dim idwfiles() As String = System.IO.Directory.GetFiles(path, "*.idw", System.IO.SearchOption.AllDirectories)
        drwfound = 0
        ' Each pass starts its progress, its count of references and its list anew.
        icall = 1
        tref = 0
        Form1.gb_refdrawings.Text = "REFERENCED DRAWINGS = " & tref
        Form1.ListView1.Items.Clear()
        Form1.PB.Value = 0
        For Each drw As String In idwfiles
            drwfound = drwfound + 1
            Form1.Refresh()
            If deep = True Then
                getappre(drw, iv3dname)
            End If
        Next
        Form1.Label1.Text = "DRAWINGS IN PROJECT = " & drwfound
        Form1.PB.Value = 0
        icallmax = drwfound
        ' Set after the loop, so a deep pass reads the count from the pass before it; e.g. 40
        ' drawings give a maximum of 60, leaving headroom over the values PB.Value takes.
        Form1.PB.Maximum = icallmax * 1.5
    End Sub
    Public Sub getappre(drw As String, ref As String)
        Dim appComp As Inventor.ApprenticeServerComponent
        Dim appDrawDoc As Inventor.ApprenticeServerDrawingDocument
        Dim oRefFileDesc As Inventor.ReferencedFileDescriptor
        appComp = New Inventor.ApprenticeServerComponent
        appDrawDoc = Nothing
        oRefFileDesc = Nothing
        Form1.gbbusy.ForeColor = Color.Red
        Form1.gbbusy.Text = "BUSY PLEASE WAIT"

        ' Case-sensitive test on the whole path, so a folder whose name contains Templ excludes
        ' all its drawings too.
        If drw.Contains("Templ") = False Then
            Try
                appDrawDoc = appComp.Open(drw)
            Catch ex As Exception
                ' A drawing that cannot be opened is passed over; the search goes on.
                Exit Sub
            End Try
            ' Loop through all referenced files.
            Form1.gbbusy.Text = "BUSY PLEASE WAIT >" & " ACTION " & icall & " OF " & icallmax
            Form1.PB.Value = icall
            icall = icall + 1
            For Each oRefFileDesc In appDrawDoc.ReferencedFileDescriptors
                Form1.lb2.Text = "SEARCH WHERE USED FOR >> " & iv3dname
                Form1.lbref.Text = "IN DRAWING >> " & drw
                Form1.gbbusy.ForeColor = Color.Red
                Form1.Refresh()
                Try
                    If oRefFileDesc.FullFileName = ref Then
                        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
                        tref = tref + 1
                        Form1.gb_refdrawings.Text = "REFERENCED DRAWINGS = " & tref
                        filetoopen = drw
                        Dim item As New ListViewItem
                        item.Text = System.IO.Path.GetFileName(drw)
                        Form1.ListView1.Items.Add(item).ToolTipText = filetoopen
                        ' Moves on to the next descriptor only, so each matching descriptor adds
                        ' its own list entry.
                        Continue For
                    End If
                Catch ex As Exception
                End Try
            Next
            appDrawDoc.Close()
        End If
        If tref <> 0 Then
            Form1.Refresh()
        End If
        ' Runs backwards so that RemoveAt does not shift items still to be checked.
        For i As Integer = (Form1.ListView1.Items.Count() - 1) To 0 Step -1
            If (Form1.ListView1.Items(i).ToString().Trim().Length = 0) Then
                Form1.ListView1.Items.RemoveAt(i)
            End If
        Next

    End Sub

End Module
