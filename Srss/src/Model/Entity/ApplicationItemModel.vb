' Describes one application entry by its file path. Exists checks the disk on every read, and
' ProductName reads version metadata only when the file exists. ProductName returns Nothing when
' the file is missing or the read fails. The insert date and user fields are plain stored values.
Imports System.IO

Namespace Model.Entity
    Public Class ApplicationItemModel
        Implements IApplicationItem


        Public Property Application_Path As String Implements IApplicationItem.Application_Path

        Public ReadOnly Property Exists As Boolean Implements IApplicationItem.Exists
            Get
                Return File.Exists(Application_Path)
            End Get
        End Property

        Public ReadOnly Property ProductName As String Implements IApplicationItem.ProductName
            Get

                If Not Exists Then
                    Return Nothing
                End If

                ' The file can disappear between the Exists check and this read, so any failure
                ' here is turned into Nothing instead of an exception.
                Try
                    Return FileVersionInfo.GetVersionInfo(Application_Path).ProductName

                Catch ex As Exception
                    Return Nothing
                End Try

            End Get
        End Property

        Public Property Insert_Date As Date Implements IApplicationItem.Insert_Date

        Public Property Insert_Uid As String Implements IApplicationItem.Insert_Uid

    End Class
End Namespace
