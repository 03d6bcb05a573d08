' Reads and writes an XML settings file kept in a "setting" subfolder, and fills form control text
' from another XML document. One routine writes a Shift_JIS file with default zoom, location, save
' and software values. Two others load the file at the application's startup path with
' XmlDocument, either reading a node's text by XPath or setting an element's text, appending the
' element if it is absent. A streaming reader returns a named element's text with quotes doubled.
Imports System.Text
Imports System.Xml

Public Class XML_Edit
    Dim my_SQL As String
    Dim myXMLFileName As String

    Public Function XML_Filename() As String
        XML_Filename = myXMLFileName
    End Function

    ''' <summary>
    ''' The whole file is read without stopping at the first match, so if the element name repeats,
    ''' the last match whose next node has non-empty text wins; with no match the result is "".
    ''' </summary>
    Public Shared Function sub_XML設定参照(ByVal myFilePath As String, xmlFieldName As String) As String
        Dim z_Reader As XmlReader = Nothing
        Dim readerSettings As New XmlReaderSettings()
        Dim myData As String

        myData = ""

        ' Allowing DTDs lets files with a DOCTYPE load instead of failing, while the null resolver
        ' keeps external resources from being fetched.
        readerSettings.ProhibitDtd = False
        readerSettings.XmlResolver = Nothing
        z_Reader = XmlReader.Create(myFilePath, readerSettings)
        Do While z_Reader.Read()
            ' XMLデータの行数分ループする

            If z_Reader.NodeType = XmlNodeType.Element And z_Reader.Name = xmlFieldName Then
                ' テーブル名(S-JIS)とマッチした時の処理
                z_Reader.Read()
                ' After the extra Read the reader sits on the element's first child, so only a
                ' non-empty child value replaces the result.
                If z_Reader.Value <> "" Then
                    myData = z_Reader.Value
                    ' Quotes are doubled, so a'b"c becomes a''b""c.
                    If InStr(myData, "'") <> 0 Then myData = Replace(z_Reader.Value, "'", "''")
                    If InStr(myData, """") <> 0 Then myData = Replace(myData, """", """""")
                End If

            End If
        Loop
        ' XMLファイルのクローズ
        z_Reader.Close()
        z_Reader = Nothing
        Return myData
    End Function

    Public Shared Sub sub_xml設定ファイル作成(ByVal D_Path As String)
        Dim wr As XmlWriter = Nothing
        Dim settings As XmlWriterSettings
        Const encodingName As String = "Shift_JIS"
        Dim fpath As String

        settings = New XmlWriterSettings()
        settings.Encoding = Encoding.GetEncoding(encodingName)
        settings.Indent = True
        settings.IndentChars = vbTab

        ' Writes under D_Path rather than the startup path the other routines read, and the
        ' setting folder must already exist.
        fpath = D_Path & "\setting\Setting.config"
        wr = XmlWriter.Create(fpath, settings)
        wr.WriteStartDocument()

        ' 開始タグ
        wr.WriteStartElement("設定")
        wr.WriteAttributeString("zallato", "01") ' 属性の追加
        wr.WriteStartElement("基本設定")
        wr.WriteElementString("ダウンロードzoom", "10")
        wr.WriteElementString("minzoom", "8")
        wr.WriteElementString("maxzoom", "17")
        wr.WriteElementString("defaultzoom", "10")
        wr.WriteElementString("保存名", "保存する地図の名前")
        wr.WriteElementString("保存フォルダ", "C:\")
        wr.WriteElementString("緯度", "35.7")
        wr.WriteElementString("経度", "139.8")
        wr.WriteEndElement()

        ' ソフトウエア開始タグ
        wr.WriteStartElement("ソフトウエア情報")
        wr.WriteElementString("ソフトウエア名", "Geopapatile_download")
        wr.WriteElementString("バージョン", "Ver" + Application.ProductVersion)
        wr.WriteElementString("作成者", "北海道_fenledex")
        wr.WriteEndElement()

        ' 終了タグ部分
        wr.WriteEndElement() ' 終了タグ

        wr.WriteEndDocument()
        wr.Flush()
        wr.Close()
    End Sub

    ''' <summary>
    ''' myRoot is an XPath to the parent, so "/設定/基本設定" with "緯度" targets "/設定/基本設定/緯度".
    ''' </summary>
    Public Shared Sub sub_設定xml書き換え(ByVal myRoot As String, ByVal myElement As String, ByVal myData As String)

        Dim xmlobj As New XmlDocument
        Dim XmlNode As XmlNode

        Dim xmlFileName As String = Application.StartupPath + "\setting\Setting.config"
        xmlobj.XmlResolver = Nothing
        xmlobj.Load(xmlFileName)
        'ノードを取得
        XmlNode = xmlobj.SelectSingleNode(myRoot + "/" + myElement)
        If (XmlNode Is Nothing) Then
            'なかった場合は作成
            Dim root As XmlElement = CType(xmlobj.SelectSingleNode(myRoot), XmlElement)
            Dim elem As XmlElement = xmlobj.CreateElement(myElement)
            elem.InnerText = myData
            ' Inserting after the last child appends the new element at the end of the root.
            root.InsertAfter(elem, root.LastChild)
        Else
            'あった場合は排他
            XmlNode.InnerText = myData
        End If

        ' Save rewrites the whole document, not just the changed node.
        xmlobj.Save(xmlFileName.Trim)

    End Sub

    ''' <summary>
    ''' NodeText is a full XPath; the first match's InnerText joins the text of all its descendants.
    ''' </summary>
    Public Shared Function sub_設定xml読み込み(ByVal NodeText As String) As String

        Dim xmlobj As New XmlDocument
        Dim XmlNode As XmlNode

        Dim xmlFileName As String = Application.StartupPath + "\setting\Setting.config"

        xmlobj.XmlResolver = Nothing
        xmlobj.Load(xmlFileName)
        'ノードを取得
        XmlNode = xmlobj.SelectSingleNode(NodeText)
        sub_設定xml読み込み = XmlNode.InnerText

    End Function


    ''' <summary>
    ''' Containers are recursed into before the child itself is handled, so controls nested at any
    ''' depth get text; D_domNode is only used to hold each lookup.
    ''' </summary>
    Public Shared Sub sub_AllControlTag(ByVal hParent As Control, ByVal D_domDoc As XmlDocument, ByVal D_domNode As XmlNode)

        Dim hChild As Control

        For Each hChild In hParent.Controls
            If hChild.HasChildren Then
                sub_AllControlTag(hChild, D_domDoc, D_domNode)
            End If
            ' A Nothing Tag is skipped before the string comparison; a Tag with no matching
            ' "/constdata/" element leaves Text unchanged.
            If hChild.Tag Is Nothing Then
                Continue For
            ElseIf hChild.Tag <> "" Then
                D_domNode = D_domDoc.SelectSingleNode("/constdata/" & hChild.Tag)
                If D_domNode Is Nothing Then
                    Continue For
                End If
                hChild.Text = D_domNode.InnerText
            End If
        Next

    End Sub


End Class
