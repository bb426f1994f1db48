/*
 * Wraps a Java java.nio.charset.CoderResult through JNI. The static constructor looks up the
 * class, its instance methods and two static factories once, by JNI signature. There is no public
 * constructor, so instances come from wrapping an existing Java reference or from
 * unmappableForLength and malformedForLength. These two call the static Java factories with a null
 * receiver and wrap the object they return. Instance queries pass this wrapper as the receiver and
 * return the Java int or boolean unchanged.
 */
using Caffeine.Jni;

namespace java.nio.charset
{
   public class CoderResult : java.lang.Object
   {
      private static readonly JClass clazz;
      private static readonly JMethod length_mid0;
      private static readonly JMethod throwException_mid1;
      private static readonly JMethod isOverflow_mid2;
      private static readonly JMethod isUnderflow_mid3;
      private static readonly JMethod unmappableForLength_mid4;
      private static readonly JMethod isError_mid5;
      private static readonly JMethod isMalformed_mid6;
      private static readonly JMethod isUnmappable_mid7;
      private static readonly JMethod malformedForLength_mid8;
      private static readonly JMethod toString_mid9;
      
      static CoderResult()
      {
         clazz =
            JClass.ForName("java/nio/charset/CoderResult");
         length_mid0 = clazz.GetMethod("length", "()I");
         throwException_mid1 = clazz.GetMethod("throwException", "()V");
         isOverflow_mid2 = clazz.GetMethod("isOverflow", "()Z");
         isUnderflow_mid3 = clazz.GetMethod("isUnderflow", "()Z");
         // "(I)Ljava/nio/charset/CoderResult;" takes one int length and returns a CoderResult
         // object reference.
         unmappableForLength_mid4 = clazz.GetStaticMethod("unmappableForLength", "(I)Ljava/nio/charset/CoderResult;");
         isError_mid5 = clazz.GetMethod("isError", "()Z");
         isMalformed_mid6 = clazz.GetMethod("isMalformed", "()Z");
         isUnmappable_mid7 = clazz.GetMethod("isUnmappable", "()Z");
         malformedForLength_mid8 = clazz.GetStaticMethod("malformedForLength", "(I)Ljava/nio/charset/CoderResult;");
         toString_mid9 = clazz.GetMethod("toString", "()Ljava/lang/String;");
      }
      
      /// <summary>
      /// Lets subclasses supply their own Java constructor handle and arguments.
      /// </summary>
      protected CoderResult(JConstructor ctr, params object[] args)
         : base(ctr, args)
      {
      }
      
      public CoderResult(JObject other)
         : base(other)
      {
      }
      
      public static JClass JClass
      {
         get
         {
            return clazz;
         }
      }
      
      /// <summary>
      /// Virtual like the other instance queries, so a subclass may override it. By default it
      /// calls the cached Java method.
      /// </summary>
      public virtual int length()
      {
         return length_mid0.CallInt(this);
      }
      
      /// <summary>
      /// Calls the Java method through CallVoid, so no result comes back to the caller.
      /// </summary>
      public virtual void throwException()
      {
         throwException_mid1.CallVoid(this);
      }
      
      public virtual bool isOverflow()
      {
         return isOverflow_mid2.CallBoolean(this);
      }
      
      public virtual bool isUnderflow()
      {
         return isUnderflow_mid3.CallBoolean(this);
      }
      
      /// <summary>
      /// For example, unmappableForLength(2) passes 2 to the Java factory and wraps the CoderResult
      /// it returns.
      /// </summary>
      public static CoderResult unmappableForLength(int arg0)
      {
         return new CoderResult(unmappableForLength_mid4.CallObject(null, arg0));
      }
      
      public virtual bool isError()
      {
         return isError_mid5.CallBoolean(this);
      }
      
      public virtual bool isMalformed()
      {
         return isMalformed_mid6.CallBoolean(this);
      }
      
      public virtual bool isUnmappable()
      {
         return isUnmappable_mid7.CallBoolean(this);
      }
      
      public static CoderResult malformedForLength(int arg0)
      {
         return new CoderResult(malformedForLength_mid8.CallObject(null, arg0));
      }
      
      /// <summary>
      /// Replaces the base wrapper's toString with the Java CoderResult text, wrapped as a
      /// lang.String.
      /// </summary>
      public override lang.String toString()
      {
         return new lang.String(toString_mid9.CallObject(this));
      }
   }
}
