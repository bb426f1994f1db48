/*
 * Wraps javax/lang/model/type/MirroredTypesException, a RuntimeException that carries a list of
 * type mirrors. It looks up the List constructor and getTypeMirrors, and wraps the Java result of
 * getTypeMirrors in a ListJNIImpl.
 */
using Caffeine.Jni;
namespace javax.lang.model.type
{
    public class MirroredTypesException : java.lang.RuntimeException
    {
        static MirroredTypesException() {
			clazz = JClass.ForName("javax/lang/model/type/MirroredTypesException");
			ctor0 = clazz.GetConstructor("(Ljava/util/List;)V");
			getTypeMirrors_mid0 = clazz.GetMethod("getTypeMirrors", "()Ljava/util/List;");
		}
		
		static JConstructor ctor0;
		/// <summary>
		/// Creates the Java exception from a Java List of type mirrors, passed through unchanged.
		/// </summary>
		public MirroredTypesException (java.util.List arg0) : base(ctor0, new object[]{arg0}) {}
		protected MirroredTypesException (Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {}
		
		public MirroredTypesException (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

		static JMethod getTypeMirrors_mid0;
		public virtual java.util.List getTypeMirrors ()
		{
			java.util.ListJNIImpl __return = new java.util.ListJNIImpl (
					getTypeMirrors_mid0.CallObject ((Caffeine.Jni.JObject)this));
			return __return;
		}
    }
}
