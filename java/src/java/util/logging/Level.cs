/*
 * Wraps a Java java.util.logging.Level reference for C# callers. Method IDs are resolved once from
 * the Java class by name and JNI signature. Each instance method forwards its call with this as
 * the receiver, while parse is looked up as a static method and invoked without one. String and
 * Level results are wrapped in new C# wrapper objects around the returned references.
 */
using System;
using Caffeine.Jni;

namespace java.util.logging {
	public class Level : java.lang.Object, java.io.Serializable {
		private static readonly JClass clazz = JClass.ForName("java/util/logging/Level");
		private static readonly JMethod intValue_mid0 = clazz.GetMethod("intValue", "()I");
		private static readonly JMethod getName_mid1 = clazz.GetMethod("getName", "()Ljava/lang/String;");
		/// <summary>
		/// Looked up with GetStaticMethod rather than GetMethod, so it has to be called with a null
		/// receiver, as parse does below.
		/// </summary>
		private static readonly JMethod parse_mid2 = clazz.GetStaticMethod("parse", "(Ljava/lang/String;)Ljava/util/logging/Level;");
		private static readonly JMethod getResourceBundleName_mid3 = clazz.GetMethod("getResourceBundleName", "()Ljava/lang/String;");
		private static readonly JMethod getLocalizedName_mid4 = clazz.GetMethod("getLocalizedName", "()Ljava/lang/String;");
		private static readonly JMethod equals_mid5 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid7 = clazz.GetMethod("hashCode", "()I");
		protected Level(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public Level(JObject other) : base(other) {}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		public int intValue() {
			int ret = intValue_mid0.CallInt(this);
			return ret;
		}
		public virtual java.lang.String getName() {
			java.lang.String ret = new java.lang.String(getName_mid1.CallObject(this));
			return ret;
		}
		/// <summary>
		/// Builds a new Level wrapper around the reference the Java parse returns, so two parses of
		/// the same name give distinct C# objects; compare them with equals, which runs on the Java
		/// side.
		/// </summary>
		public static Level parse(java.lang.String arg0) {
			Level ret = new Level(parse_mid2.CallObject(null, arg0));
			return ret;
		}
		public virtual java.lang.String getResourceBundleName() {
			java.lang.String ret = new java.lang.String(getResourceBundleName_mid3.CallObject(this));
			return ret;
		}
		public virtual java.lang.String getLocalizedName() {
			java.lang.String ret = new java.lang.String(getLocalizedName_mid4.CallObject(this));
			return ret;
		}
		public override bool equals(java.lang.Object arg0) {
			bool ret = equals_mid5.CallBoolean(this, arg0);
			return ret;
		}
		/// <summary>
		/// Sealed here, so subclasses of this wrapper can still override getName and the other
		/// virtual members but not toString.
		/// </summary>
		public sealed override java.lang.String toString() {
			java.lang.String ret = new java.lang.String(toString_mid6.CallObject(this));
			return ret;
		}
		public override int hashCode() {
			int ret = hashCode_mid7.CallInt(this);
			return ret;
		}
	}
}
