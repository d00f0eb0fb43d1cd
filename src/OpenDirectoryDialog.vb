' Wraps a FolderBrowserDialog that opens at My Computer and keeps the chosen folder in Path after
' each ShowBrowser call. Description starts as an entry from Form1.lngarr and is given to the
' dialog each time before it opens.
Option Strict On
Option Explicit On

Imports System.Windows.Forms.Design
''' <summary>
''' A folder editor whose dialog is a FolderBrowserDialog: FolderNameEditor's nested FolderBrowser
''' is not implemented under Mono.
''' </summary>
Public Class OpenDirectoryDialog
    Inherits FolderNameEditor

    ''' <summary>
    ''' This is read once when the instance is created, so later changes to Form1.lngarr reach it
    ''' only through the Description setter.
    ''' </summary>
    Private _Description As String = Form1.lngarr(7).ToString
    Private _Path As String = String.Empty
    ''' <summary>
    ''' The same dialog is reused by every ShowBrowser call.
    ''' </summary>
    Private fb As New FolderBrowserDialog

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property

    Public ReadOnly Property Path() As String
        Get
            Return _Path
        End Get
    End Property

    Public Function ShowBrowser() As DialogResult
        Dim dr As DialogResult
        With Me.fb
            .Description = _Description
            .RootFolder = Environment.SpecialFolder.MyComputer
            dr = .ShowDialog
            ' Any result other than OK clears Path, so a cancelled pick never leaves an earlier
            ' folder behind.
            If dr = Windows.Forms.DialogResult.OK Then
                _Path = .SelectedPath
            Else
                _Path = String.Empty
            End If
        End With
        Return dr
    End Function

End Class
