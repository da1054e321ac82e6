' Edits levels and the elements on them, working through the MicroStation application object given
' to the constructor. Every call acts on whichever design file and model are active on that object
' at that moment. SelectByLevel returns an enumerator limited to one level. ChangeElemLevel walks
' such an enumerator to move elements onto a level, and DeleteObjectByLevel uses one to remove
' elements. CreateLevel and EditLevel set level symbology and then rewrite the level table.
Imports MicroStationDGN

Public Class FUEditLevel
    Dim MSApp As MicroStationDGN.Application

    ''' <summary>コンストラクタ</summary>
    ''' <param name="tmpApp">MicroStton(Do NetAPI)項目</param>
    Public Sub New(ByVal tmpApp As MicroStationDGN.Application)
        MSApp = tmpApp
    End Sub

    ''' <summary>レベル名にて選択する</summary>
    ''' <param name="levelName">レベル名</param>
    ''' <returns>エレメントエナミレータ</returns>
    ''' <remarks></remarks>
    Public Function SelectByLevel(ByVal levelName As String) As MicroStationDGN.ElementEnumerator
        Dim criteria As MicroStationDGN.ElementScanCriteria
        Dim eEnum As MicroStationDGN.ElementEnumerator

        'エレメント検索条件のインスタンス作成
        criteria = New MicroStationDGN.ElementScanCriteria

        'レベルを除外、レベルを含む
        criteria.ExcludeAllLevels()
        ' All levels are excluded first, so including a single level leaves the scan matching only
        ' elements on that level.
        criteria.IncludeLevel(MSApp.ActiveDesignFile.Levels(levelName))

        'エレメント選択
        eEnum = MSApp.ActiveModelReference.Scan(criteria)

        'エレメントエナミレータ取得
        Return eEnum
    End Function

    ''' <summary>レベル名にてエレメントの属性を変更する</summary>
    ''' <param name="eEnum">エレメントエナミレータ</param>
    ''' <param name="levelName">レベル名</param>
    ''' <param name="isByLevelColor">LvCol色区分</param>
    ''' <param name="isByLevelLineStyle">LvCol線種区分</param>
    ''' <param name="isByLevelWeight">LvCol太さ区分</param>
    ''' <remarks></remarks>
    Public Sub ChangeElemLevel(ByVal eEnum As MicroStationDGN.ElementEnumerator,
                                ByVal levelName As String, _
                                ByVal isByLevelColor As Boolean, _
                                ByVal isByLevelLineStyle As Boolean, _
                                ByVal isByLevelWeight As Boolean)

        Dim tmpLevel As MicroStationDGN.Level

        ' The target level is looked up once and then reused for every element.
        tmpLevel = MSApp.ActiveDesignFile.Levels(levelName)

        'エレメントエナミレータから移動繰り返し
        Do While eEnum.MoveNext

            'レベル設定
            eEnum.Current.Level = tmpLevel

            '色設定
            If isByLevelColor = True Then
                ' The flags are independent of each other. A false flag keeps that element's own
                ' colour, style or weight, while the level itself is always changed.
                eEnum.Current.Color = MSApp.ByLevelColor
            End If

            '線種設定
            If isByLevelLineStyle = True Then
                eEnum.Current.LineStyle = MSApp.ByLevelLineStyle
            End If

            '太さ設定
            If isByLevelWeight = True Then
                eEnum.Current.LineWeight = MSApp.ByLevelLineWeight
            End If

            ' Rewrite writes the modified element back to the model; without it the changes stay
            ' on the in-memory element only.
            eEnum.Current.Rewrite()

        Loop

    End Sub

    ''' <summary>新しいレベルを作成する</summary>
    ''' <param name="levelName">レベル名</param>
    ''' <param name="newColor">レベル色</param>
    ''' <param name="newLineStyle">レベル線種</param>
    ''' <param name="newWeight">レベル太さ</param>
    ''' <returns>作成したレベル</returns>
    ''' <remarks></remarks>
    Public Function CreateLevel(ByVal levelName As String, _
                             ByVal newColor As Integer, _
                             ByVal newLineStyle As String, _
                             ByVal newWeight As Integer) As MicroStationDGN.Level
        Dim newLevel As MicroStationDGN.Level

        'レベル追加
        newLevel = MSApp.ActiveDesignFile.AddNewLevel(levelName)

        'レベル色変更
        If newColor >= 0 Then
            ' A negative value means no change, so -1 keeps the default while 0 is set as a real
            ' colour. Weight below and EditLevel follow the same rule.
            newLevel.ElementColor = newColor
        End If

        'レベル線種変更
        If newLineStyle.Length > 0 Then
            ' An empty name leaves the line style unchanged; any other name is looked up in the
            ' active file's line styles. The argument must not be Nothing, because its Length is
            ' read.
            newLevel.ElementLineStyle = MSApp.ActiveDesignFile.LineStyles(newLineStyle)
        End If

        'レベル太さ変更
        If newWeight >= 0 Then
            newLevel.ElementLineWeight = newWeight
        End If

        'レベルテーブル更新
        MSApp.ActiveDesignFile.Levels.Rewrite()

        'レベルの取得
        Return newLevel

    End Function

    ''' <summary>レベルを編集する</summary>
    ''' <param name="levelName">レベル名</param>
    ''' <param name="newLevelName">レベル名新</param>
    ''' <param name="newColor">レベル色</param>
    ''' <param name="newLineStyle">レベル線種</param>
    ''' <param name="newWeight">レベル太さ</param>
    ''' <returns>編集を行ったレベル</returns>
    ''' <remarks></remarks>
    Public Function EditLevel(ByVal levelName As String, _
                                ByVal newLevelName As String, _
                                ByVal newColor As Integer, _
                                ByVal newLineStyle As String, _
                                ByVal newWeight As Integer) As MicroStationDGN.Level
        Dim tmpEditLevel As MicroStationDGN.Level

        '編集レベルの取得
        tmpEditLevel = MSApp.ActiveDesignFile.Levels(levelName)

        '名前変更
        If newLevelName.Length > 0 Or levelName = newLevelName Then
            ' A non-empty newLevelName renames the level; for example, levelName A with
            ' newLevelName B renames it to B.
            tmpEditLevel.Name = newLevelName
        End If

        'レベル色変更
        If newColor >= 0 Then
            tmpEditLevel.ElementColor = newColor
        End If

        'レベル線種変更
        If newLineStyle.Length > 0 Then
            tmpEditLevel.ElementLineStyle = MSApp.ActiveDesignFile.LineStyles(newLineStyle)
        End If

        'レベル太さ変更
        If newWeight >= 0 Then
            tmpEditLevel.ElementLineWeight = newWeight
        End If

        'レベルテーブル更新
        MSApp.ActiveDesignFile.Levels.Rewrite()

        'レベルの取得
        Return tmpEditLevel

    End Function

    ''' <summary>レベルで選択し、削除する</summary>
    ''' <param name="levelName">レベル名</param>
    ''' <remarks></remarks>
    Public Sub DeleteObjectByLevel(ByVal levelName As String)
        Dim eEnum As MicroStationDGN.ElementEnumerator

        'レベルにて選択
        eEnum = Me.SelectByLevel(levelName)

        'レベル名に対するオブジェクトを削除
        Do While eEnum.MoveNext
            ' Only elements on the given level are removed, because the enumerator comes from
            ' SelectByLevel's level-limited scan.
            MSApp.ActiveModelReference.RemoveElement(eEnum.Current)
        Loop

    End Sub

    ''' <summary>レベルの検索</summary>
    ''' <param name="levelName">レベル名</param>
    ''' <returns>検索したレベル</returns>
    ''' <remarks></remarks>
    Private Function FindLevel(ByVal levelName As String) As MicroStationDGN.Level
        ' This looks the level up with the table's Find method instead of the indexer that the
        ' public methods use.
        Return MSApp.ActiveDesignFile.Levels.Find(levelName, Nothing)

    End Function

End Class
