/*
 * Gives .NET code access to an instance of the Java annotation javax.jws.HandlerChain that already
 * exists on the JVM. The class resolved is the annotation interface itself. The only constructor
 * wraps a given Java reference, so instances come from elsewhere rather than being created here.
 * Each accessor calls the interface method on the held object. String and Class results are
 * wrapped in a new .NET object on every call.
 */
namespace javax.jws {

	public sealed class HandlerChainJNIImpl : global::java.lang.Object, global::javax.jws.HandlerChain {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod name_mid0;
		private static readonly global::Caffeine.Jni.JMethod file_mid1;
		private static readonly global::Caffeine.Jni.JMethod equals_mid2;
		private static readonly global::Caffeine.Jni.JMethod toString_mid3;
		private static readonly global::Caffeine.Jni.JMethod hashCode_mid4;
		private static readonly global::Caffeine.Jni.JMethod annotationType_mid5;
		static HandlerChainJNIImpl() {
			clazz = global::Caffeine.Jni.JClass.ForName("javax/jws/HandlerChain");
			name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
			file_mid1 = clazz.GetMethod("file", "()Ljava/lang/String;");
			equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
			annotationType_mid5 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
		}

		public HandlerChainJNIImpl(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		/// <summary>
		/// name and file read the annotation's two elements. file names the handler chain
		/// configuration file.
		/// </summary>
		public global::java.lang.String name() {
			global::javax.jws.HandlerChainJNIImpl self_ = this;
			global::Caffeine.Jni.JMethod method_ = name_mid0;
			global::java.lang.String retval = new global::java.lang.String(method_.CallObject(self_));
			return retval;
		}

		public global::java.lang.String file() {
			global::javax.jws.HandlerChainJNIImpl self_ = this;
			global::Caffeine.Jni.JMethod method_ = file_mid1;
			global::java.lang.String retval = new global::java.lang.String(method_.CallObject(self_));
			return retval;
		}

		/// <summary>
		/// These lowercase methods call Java's equals, toString and hashCode. C# names are
		/// case-sensitive, so they are separate from .NET's Equals, ToString and GetHashCode.
		/// </summary>
		public bool equals(global::java.lang.Object arg0) {
			global::javax.jws.HandlerChainJNIImpl self_ = this;
			global::Caffeine.Jni.JMethod method_ = equals_mid2;
			bool retval = method_.CallBoolean(self_,arg0);
			return retval;
		}

		public global::java.lang.String toString() {
			global::javax.jws.HandlerChainJNIImpl self_ = this;
			global::Caffeine.Jni.JMethod method_ = toString_mid3;
			global::java.lang.String retval = new global::java.lang.String(method_.CallObject(self_));
			return retval;
		}

		public int hashCode() {
			global::javax.jws.HandlerChainJNIImpl self_ = this;
			global::Caffeine.Jni.JMethod method_ = hashCode_mid4;
			int retval = method_.CallInt(self_);
			return retval;
		}

		/// <summary>
		/// Returns the Java Class of the annotation type, wrapped in a fresh java.lang.Class.
		/// </summary>
		public global::java.lang.Class annotationType() {
			global::javax.jws.HandlerChainJNIImpl self_ = this;
			global::Caffeine.Jni.JMethod method_ = annotationType_mid5;
			global::java.lang.Class retval = new global::java.lang.Class(method_.CallObject(self_));
			return retval;
		}
	} // HandlerChainJNIImpl

} // javax.jws
