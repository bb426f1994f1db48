/*
 * Gives .NET code an abstract wrapper over Java's javax/naming/RefAddr. The static constructor
 * resolves the class and its method handles once. Each wrapper method calls the wrapped Java
 * object through its handle and turns any returned reference into a new wrapper. getContent stays
 * abstract, so a concrete subclass has to supply it.
 */
using System;
using java.io;
using Caffeine.Jni;

namespace javax.naming {
	public abstract class RefAddr : java.lang.Object, java.io.Serializable {

		static RefAddr(){
			clazz = JClass.ForName("javax/naming/RefAddr");
			getType_mid0 = clazz.GetMethod("getType", "()Ljava/lang/String;");
			getContent_mid1 = clazz.GetMethod("getContent", "()Ljava/lang/Object;");
			equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
		}

		private readonly static JClass clazz;
		private readonly static JMethod getType_mid0;
		private readonly static JMethod getContent_mid1;
		private readonly static JMethod equals_mid2;
		private readonly static JMethod toString_mid3;
		private readonly static JMethod hashCode_mid4;

		/// <summary>
		/// Lets subclasses build a new Java object through a constructor handle they supply,
		/// because this class looks up no constructors of its own.
		/// </summary>
		protected RefAddr(JConstructor ctr, params object[] args) : base(ctr, args) { }
		public RefAddr(JObject other) : base(other) { }

		public static JClass JClass {
			get { return clazz;}
		}
		public virtual java.lang.String getType(){
			java.lang.String rc = new java.lang.String(getType_mid0.CallObject(this));
			return rc;
		}
		public abstract java.lang.Object getContent();
		public override bool equals(java.lang.Object arg0){
			bool rc = equals_mid2.CallBoolean(this, arg0);
			return rc;
		}
		public override java.lang.String toString(){
			java.lang.String rc = new java.lang.String(toString_mid3.CallObject(this));
			return rc;
		}
		public override int hashCode(){
			int rc = hashCode_mid4.CallInt(this);
			return rc;
		}
	}
}
