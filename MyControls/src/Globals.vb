' Declares the shared enumerations for choosing a data type and an extra validation check; the
' int-prefixed pair is a smaller set with its own numbering.
Option Compare Text
Option Strict On
Option Explicit On

Imports System
Imports System.Design
Imports System.Drawing.Design
Imports Microsoft.VisualBasic
Imports System.Windows.Forms


Public Module Globals

    Public Enum DataTypes
        SignedLong
        UnsignedLong
        SignedInteger
        UnsignedInteger
        Rotation
        ColorRGBInt
        ColorRGBDbl
        Shadow
        Name
        FileName
        Directory
        Anything
    End Enum

    Public Enum ExtendedCheck
        None
        EmptyIsOkay
        NoZero
        CheckInputFile
        CheckOutputFile
        CheckDirectory
    End Enum

    ''' <summary>
    ''' Both enums number their members from 0, so UnsignedInteger is 0 here but 3 in DataTypes, and
    ''' casting between the two does not keep the meaning.
    ''' </summary>
    Public Enum intDataTypes
        UnsignedInteger
        Rotation
        ColorRGBInt
        Shadow
        Alpha
    End Enum

    Public Enum intExtendedCheck
        None
        NoZero
    End Enum

End Module
