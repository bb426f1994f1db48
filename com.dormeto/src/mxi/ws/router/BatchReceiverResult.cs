/*
 * Wraps a serializable Java bean that holds a batch id, an error code and a description. Every
 * getter and setter is a JNI call on the Java object, through handles resolved by the static
 * constructor. The values live only on the Java side, so a setter changes that object directly.
 */
namespace com.dormeto.mxi.ws.router {

	public class BatchReceiverResult : java.lang.Object, java.io.Serializable {
		public BatchReceiverResult() : base (ctor0, System.Array.Empty<object>()){}
		protected BatchReceiverResult(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public BatchReceiverResult(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		/// <summary>
		/// Creates a new java.lang.Integer wrapper on each call, so two calls give distinct C#
		/// objects even for the same Java value.
		/// </summary>
		public virtual unsafe java.lang.Integer getErrorCode () {
			var __return = new java.lang.Integer (getErrorCode_mid0.CallObject (this));
			return __return;
		}

		public virtual unsafe java.lang.String getDescription () {
			var __return = new java.lang.String (getDescription_mid1.CallObject (this));
			return __return;
		}

		public virtual unsafe void setDescription (java.lang.String arg0) {
			setDescription_mid2.CallVoid (this, arg0);
		}

		/// <summary>
		/// The id crosses as a boxed Long object, not a primitive, so a Java null can come back
		/// here.
		/// </summary>
		public virtual unsafe java.lang.Long getBatchId () {
			var __return = new java.lang.Long (getBatchId_mid3.CallObject (this));
			return __return;
		}

		public virtual unsafe void setBatchId (java.lang.Long arg0) {
			setBatchId_mid4.CallVoid (this, arg0);
		}

		public virtual unsafe void setErrorCode (java.lang.Integer arg0) {
			setErrorCode_mid5.CallVoid (this, arg0);
		}

		/// <summary>
		/// Delegates to the Java toString, so the text format is whatever the Java class produces.
		/// </summary>
		public override unsafe java.lang.String toString () {
			var __return = new java.lang.String (toString_mid6.CallObject (this));
			return __return;
		}

		private static readonly Caffeine.Jni.JConstructor ctor0;

		private static readonly Caffeine.Jni.JMethod getErrorCode_mid0;

		private static readonly Caffeine.Jni.JMethod getDescription_mid1;

		private static readonly Caffeine.Jni.JMethod setDescription_mid2;

		private static readonly Caffeine.Jni.JMethod getBatchId_mid3;

		private static readonly Caffeine.Jni.JMethod setBatchId_mid4;

		private static readonly Caffeine.Jni.JMethod setErrorCode_mid5;

		private static readonly Caffeine.Jni.JMethod toString_mid6;

		/// <summary>
		/// Each method handle is looked up by name and JNI descriptor, so a Java method that is
		/// renamed or retyped must be matched here.
		/// </summary>
		static BatchReceiverResult () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/ws/router/BatchReceiverResult");
			ctor0 = clazz.GetConstructor ("()V");
			getErrorCode_mid0 = clazz.GetMethod ("getErrorCode", "()Ljava/lang/Integer;");
			getDescription_mid1 = clazz.GetMethod ("getDescription", "()Ljava/lang/String;");
			setDescription_mid2 = clazz.GetMethod ("setDescription", "(Ljava/lang/String;)V");
			getBatchId_mid3 = clazz.GetMethod ("getBatchId", "()Ljava/lang/Long;");
			setBatchId_mid4 = clazz.GetMethod ("setBatchId", "(Ljava/lang/Long;)V");
			setErrorCode_mid5 = clazz.GetMethod ("setErrorCode", "(Ljava/lang/Integer;)V");
			toString_mid6 = clazz.GetMethod ("toString", "()Ljava/lang/String;");
		}
	}
}
