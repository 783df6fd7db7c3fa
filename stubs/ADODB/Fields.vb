' Stand-in for the COM ADODB library, written over MySqlConnector: a Recordset's Fields and each
' Field, whose Value is the current row's value (DBNull.Value for Null). A Field also converts to
' its value, as ADO's default Value property lets the program write rs!name where it means the value.
Namespace ADODB

    Public Class Fields

        Private ReadOnly mrstOrigem As Recordset
        Private ReadOnly mcolCampos As New List(Of Field)

        Friend Sub New(ByVal rstOrigem As Recordset)
            mrstOrigem = rstOrigem
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mcolCampos.Count
            End Get
        End Property

        ''' <summary>The field at an ordinal (from 0) or with a name (in any case).</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    Dim fldAchado As Field = mcolCampos.Find(Function(fld) String.Equals(fld.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If fldAchado IsNot Nothing Then Return fldAchado
                ElseIf CInt(Index) >= 0 AndAlso CInt(Index) < mcolCampos.Count Then
                    Return mcolCampos(CInt(Index))
                End If
                ' ADO raises a COM error (3265) here, which .NET surfaces as a COMException. This
                ' stub throws IndexOutOfRangeException with the same message text. A non-numeric,
                ' non-String index fails earlier, in CInt, with an InvalidCastException.
                Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(Index))
            End Get
        End Property

        ''' <summary>Adds a field to a closed Recordset that is then opened with no source.</summary>
        Public Sub Append(ByVal Name As String, ByVal Type As DataTypeEnum, Optional ByVal DefinedSize As Integer = 0,
                          Optional ByVal Attrib As FieldAttributeEnum = FieldAttributeEnum.adFldUnspecified)
            If mrstOrigem.State = ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            ' Type, DefinedSize and Attrib are ignored in this stub, so a field has no type or
            ' size and keeps any value set on it. ADO uses them to fix the field's data type and
            ' length.
            mcolCampos.Add(New Field(mrstOrigem, Name, mcolCampos.Count))
        End Sub

        Friend Sub Trocar(ByVal colNomes As IEnumerable(Of String))
            mcolCampos.Clear()
            For Each strNome As String In colNomes
                mcolCampos.Add(New Field(mrstOrigem, strNome, mcolCampos.Count))
            Next
        End Sub

    End Class

    Public Class Field
        Implements IConvertible

        Private ReadOnly mrstOrigem As Recordset
        Private ReadOnly mintIndice As Integer

        Public ReadOnly Property Name As String

        Friend Sub New(ByVal rstOrigem As Recordset, ByVal strNome As String, ByVal intIndice As Integer)
            mrstOrigem = rstOrigem
            Name = strNome
            mintIndice = intIndice
        End Sub

        Public Property Value As Object
            Get
                Return mrstOrigem.LerValor(mintIndice)
            End Get
            Set(ByVal objValor As Object)
                mrstOrigem.GravarValor(mintIndice, objValor)
            End Set
        End Property

        Public Shared Narrowing Operator CType(ByVal fld As Field) As String
            Return CStr(fld.Value)
        End Operator

#Region "IConvertible (the value's)"
        Public Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Return Convert.GetTypeCode(Value)
        End Function
        Public Function ToBoolean(ByVal p As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return Convert.ToBoolean(Value, p)
        End Function
        Public Function ToChar(ByVal p As IFormatProvider) As Char Implements IConvertible.ToChar
            Return Convert.ToChar(Value, p)
        End Function
        Public Function ToSByte(ByVal p As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return Convert.ToSByte(Value, p)
        End Function
        Public Function ToByte(ByVal p As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return Convert.ToByte(Value, p)
        End Function
        Public Function ToInt16(ByVal p As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return Convert.ToInt16(Value, p)
        End Function
        Public Function ToUInt16(ByVal p As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return Convert.ToUInt16(Value, p)
        End Function
        Public Function ToInt32(ByVal p As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return Convert.ToInt32(Value, p)
        End Function
        Public Function ToUInt32(ByVal p As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return Convert.ToUInt32(Value, p)
        End Function
        Public Function ToInt64(ByVal p As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return Convert.ToInt64(Value, p)
        End Function
        Public Function ToUInt64(ByVal p As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return Convert.ToUInt64(Value, p)
        End Function
        Public Function ToSingle(ByVal p As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return Convert.ToSingle(Value, p)
        End Function
        Public Function ToDouble(ByVal p As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return Convert.ToDouble(Value, p)
        End Function
        Public Function ToDecimal(ByVal p As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return Convert.ToDecimal(Value, p)
        End Function
        Public Function ToDateTime(ByVal p As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Return Convert.ToDateTime(Value, p)
        End Function
        Public Overloads Function ToString(ByVal p As IFormatProvider) As String Implements IConvertible.ToString
            Return Convert.ToString(Value, p)
        End Function
        Public Function ToType(ByVal t As Type, ByVal p As IFormatProvider) As Object Implements IConvertible.ToType
            Return Convert.ChangeType(Value, t, p)
        End Function
#End Region

    End Class

End Namespace
