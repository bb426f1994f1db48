/*
 * Fronts Java static methods that read and write stream data for Value objects and that register a
 * provider together with a Java Class. The nested types cover a provider interface, a wrapper for
 * Java provider objects, and a stream paired with its length. C# runs the static constructor
 * before first use, so all handles are resolved before any of these calls.
 */
namespace com.dormeto.mxi.ws.router {

	public class ValueDataSource : java.lang.Object {
		public ValueDataSource() : base (ctor0, System.Array.Empty<object>()){}
		protected ValueDataSource(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public ValueDataSource(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		/// <summary>
		/// Wraps a Java object that implements RecordValueDataSourceProvider, so providers returned
		/// from Java can be used through the C# interface. Its getData and setData call the Java
		/// instance methods.
		/// </summary>
		public sealed class RecordValueDataSourceProviderJNIImpl : java.lang.Object, com.dormeto.mxi.ws.router.ValueDataSource.RecordValueDataSourceProvider {
			public RecordValueDataSourceProviderJNIImpl(Caffeine.Jni.JObject other) : base(other){}

			private static readonly Caffeine.Jni.JClass clazz;

			public static Caffeine.Jni.JClass JClass { get { return clazz; } }

			/// <summary>
			/// Wraps the returned Java object as a fresh InputStreamWithLength on each call.
			/// </summary>
			public unsafe com.dormeto.mxi.ws.router.ValueDataSource.InputStreamWithLength getData (com.dormeto.mxi.ws.router.Value arg0) {
				var __return = new com.dormeto.mxi.ws.router.ValueDataSource.InputStreamWithLength (getData_mid0.CallObject (this, arg0));
				return __return;
			}

			public unsafe void setData (com.dormeto.mxi.ws.router.Value arg0, java.io.InputStream arg1) {
				setData_mid1.CallVoid (this, arg0, arg1);
			}

			private static readonly Caffeine.Jni.JMethod getData_mid0;

			private static readonly Caffeine.Jni.JMethod setData_mid1;

			static RecordValueDataSourceProviderJNIImpl () {
				// The $ is the JVM binary name of the nested interface. The handles are resolved
				// on the interface, and JNI lets them be called on any Java class that implements
				// it.
				clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/ws/router/ValueDataSource$RecordValueDataSourceProvider");
				getData_mid0 = clazz.GetMethod ("getData", "(Lcom/dormeto/mxi/ws/router/Value;)Lcom/dormeto/mxi/ws/router/ValueDataSource$InputStreamWithLength;");
				setData_mid1 = clazz.GetMethod ("setData", "(Lcom/dormeto/mxi/ws/router/Value;Ljava/io/InputStream;)V");
			}
		}

	/// <summary>
	/// Pairs a Java InputStream with a Long length. The public constructor builds a new Java
	/// instance from both, with the length given first.
	/// </summary>
	public class InputStreamWithLength : java.lang.Object {
		public InputStreamWithLength(java.lang.Long arg0, java.io.InputStream arg1) : base(ctor0,  new object[]{arg0, arg1}){}
		protected InputStreamWithLength(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public InputStreamWithLength(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		private static readonly Caffeine.Jni.JConstructor ctor0;

		static InputStreamWithLength () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/ws/router/ValueDataSource$InputStreamWithLength");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/Long;Ljava/io/InputStream;)V");
		}
	}
	/// <summary>
	/// Java provider objects arrive wrapped in RecordValueDataSourceProviderJNIImpl, which
	/// implements these two methods with JNI calls.
	/// </summary>
	public interface RecordValueDataSourceProvider {
		com.dormeto.mxi.ws.router.ValueDataSource.InputStreamWithLength getData (com.dormeto.mxi.ws.router.Value arg0);
		void setData (com.dormeto.mxi.ws.router.Value arg0, java.io.InputStream arg1);
	}

		private static readonly Caffeine.Jni.JConstructor ctor0;

		private static readonly Caffeine.Jni.JMethod getData_mid0;

		private static readonly Caffeine.Jni.JMethod registerDataSource_mid1;

		private static readonly Caffeine.Jni.JMethod setData_mid2;

		/// <summary>
		/// These handles point to static Java methods, so the calls below pass null as the target
		/// object.
		/// </summary>
		static ValueDataSource () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/mxi/ws/router/ValueDataSource");
			ctor0 = clazz.GetConstructor ("()V");
			getData_mid0 = clazz.GetStaticMethod ("getData", "(Lcom/dormeto/mxi/ws/router/Value;)Lcom/dormeto/mxi/ws/router/ValueDataSource$InputStreamWithLength;");
			registerDataSource_mid1 = clazz.GetStaticMethod ("registerDataSource", "(Ljava/lang/Class;Lcom/dormeto/mxi/ws/router/ValueDataSource$RecordValueDataSourceProvider;)Lcom/dormeto/mxi/ws/router/ValueDataSource$RecordValueDataSourceProvider;");
			setData_mid2 = clazz.GetStaticMethod ("setData", "(Lcom/dormeto/mxi/ws/router/Value;Ljava/io/InputStream;)V");
		}

		/// <summary>
		/// Wraps the Java result as a new InputStreamWithLength.
		/// </summary>
		public static com.dormeto.mxi.ws.router.ValueDataSource.InputStreamWithLength getData (com.dormeto.mxi.ws.router.Value arg0) {
			var __return = new com.dormeto.mxi.ws.router.ValueDataSource.InputStreamWithLength (getData_mid0.CallObject (null, arg0));
			return __return;
		}

		/// <summary>
		/// Always returns a RecordValueDataSourceProviderJNIImpl around the provider the Java
		/// method returns, never the C# object passed in as arg1.
		/// </summary>
		public static com.dormeto.mxi.ws.router.ValueDataSource.RecordValueDataSourceProvider registerDataSource (java.lang.Class arg0, com.dormeto.mxi.ws.router.ValueDataSource.RecordValueDataSourceProvider arg1) {
			var __return = new com.dormeto.mxi.ws.router.ValueDataSource.RecordValueDataSourceProviderJNIImpl(registerDataSource_mid1.CallObject (null, arg0, arg1));
			return __return;
		}

		/// <summary>
		/// Passes the value and the stream straight to the Java static setData.
		/// </summary>
		public static void setData (com.dormeto.mxi.ws.router.Value arg0, java.io.InputStream arg1) {
			setData_mid2.CallVoid (null, arg0, arg1);
		}
	}
}
