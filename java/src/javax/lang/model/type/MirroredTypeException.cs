/*
 * Wraps javax.lang.model.type.MirroredTypeException, the exception Java annotation processing
 * raises when code asks an annotation for a Class value that is only available as a type mirror.
 * It can be created on the JVM from a TypeMirror or can wrap an existing Java exception.
 * getTypeMirror hands back the carried type.
 */
namespace javax.lang.model.type {

	public class MirroredTypeException : global::javax.lang.model.type.MirroredTypesException {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod getTypeMirror_mid0;
		static MirroredTypeException() {
			clazz = global::Caffeine.Jni.JClass.ForName("javax/lang/model/type/MirroredTypeException");
			ctor0 = clazz.GetConstructor("(Ljavax/lang/model/type/TypeMirror;)V");
			getTypeMirror_mid0 = clazz.GetMethod("getTypeMirror", "()Ljavax/lang/model/type/TypeMirror;");
		}

		public MirroredTypeException(global::javax.lang.model.type.TypeMirror arg0) : base(ctor0,arg0) {}

		protected MirroredTypeException(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		public MirroredTypeException(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		/// <summary>
		/// TypeMirror is an interface, so the returned reference is wrapped in TypeMirrorJNIImpl as
		/// the concrete .NET type.
		/// </summary>
		public virtual global::javax.lang.model.type.TypeMirror getTypeMirror() {
			global::javax.lang.model.type.MirroredTypeException self_ = this;
			global::Caffeine.Jni.JMethod method_ = getTypeMirror_mid0;
			global::javax.lang.model.type.TypeMirror retval = new global::javax.lang.model.type.TypeMirrorJNIImpl(method_.CallObject(self_));
			return retval;
		}
	} // MirroredTypeException

} // javax.lang.model.type
