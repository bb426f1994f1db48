''' <summary> the mechanism to create validators should follow the Specification pattern. Every implementing class will have the default constructor and override only
''' ProcessValidation() and getValidatorType() methods. </summary>
Public Interface IValidator

   ''' <summary>Perform the validation. Make sure that ErrorBuffer is populated during the validation process.</summary>
   ''' <remarks>Classes that overload the <seealso cref="ValidatorBase.ProcessValidation(Object, ByRef String)"></seealso>
   ''' method should not set the "IsValid" flag. The <seealso cref="validate(object, ref String)">validate</seealso>
   ''' method in the base class <seealso cref="ValidatorBase"></seealso> will set the <seealso cref="validState"></seealso> after calling "ProcessValidation" method. 
   ''' If "ProcessValidation" sets it, that could/will be overwritten by the calling method.
   ''' </remarks>
   Function IsValid(value As Object, ByRef ErrorBuffer As String) As Boolean

   ''' <summary>Returns a string description for the validator that describes the restrictions</summary>
   ''' <returns>String description of the validator's restrictions</returns>
   Function getRestrictionText() As String

End Interface
