Option Strict Off
Option Explicit On
Module mdl_senha
	
	''' <summary>
	''' Uppercases the text, then raises each character code by 28. Since x_senha is ByRef, the
	''' caller's variable is overwritten too.
	''' </summary>
	Public Function Kriptografa(ByRef x_senha As String) As String
		
		Dim v_ascii As Short
		Dim v_i As Short
		Dim v_tam As Short
		
		v_tam = Len(x_senha)
		
		'Colocar senha em maiusculo
		x_senha = UCase(x_senha)
		
		For v_i = 1 To v_tam
			v_ascii = Asc(Mid(x_senha, v_i, 1)) + 28
			Mid(x_senha, v_i, 1) = Chr(v_ascii)
		Next v_i
		
        Kriptografa = x_senha

	End Function
	
	''' <summary>
	''' Lowers each character code by 28, which undoes Kriptografa except for the uppercasing. It
	''' also overwrites the caller's string, and an empty string comes back empty.
	''' </summary>
	Public Function DesKriptografa(ByRef x_senha As String) As String
		
		Dim v_ascii As Short
		Dim v_i As Short
		Dim v_tam As Short
		
		v_tam = Len(x_senha)
		
		For v_i = 1 To v_tam
			v_ascii = Asc(Mid(x_senha, v_i, 1)) - 28
			Mid(x_senha, v_i, 1) = Chr(v_ascii)
		Next v_i
		
		DesKriptografa = x_senha
		
	End Function
	
End Module
