/*
 * Wraps several java.lang types for C#: the Readable interface, the runtime's ProcessImpl, the
 * Override annotation and two CharacterData classes. Each class resolves its Java class once by
 * name in a static constructor. Those with methods also store a handle per method and forward
 * calls with this as the receiver, wrapping returned references in C# wrapper objects. Every
 * public constructor here adopts an existing JObject rather than creating a Java object.
 */
namespace java.lang {
	public sealed class ReadableJNIImpl : Object, Readable {
		private static readonly Caffeine.Jni.JClass clazz;

		public ReadableJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion

		private static readonly Caffeine.Jni.JMethod read_mid0;
		/// <summary>
		/// The CharBuffer is passed as the Java argument, and the int result comes back unchanged
		/// from the Java call.
		/// </summary>
		public int read(java.nio.CharBuffer arg0) {
			return read_mid0.CallInt(this, arg0); //@generate end
		}
		
		static ReadableJNIImpl() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/Readable");
			//@generate start
			read_mid0 = clazz.GetMethod("read", "(Ljava/nio/CharBuffer;)I");
			//@generate end
		}
	}

	/// <summary>
	/// Internal, so only reachable from this assembly; it overrides the Process members so code
	/// holding a Process reference calls into the Java process object.
	/// </summary>
	internal sealed class ProcessImpl : Process {
		private static readonly Caffeine.Jni.JClass clazz;
		
		#region Constructors
		
		protected ProcessImpl(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		
		public ProcessImpl(Caffeine.Jni.JObject other) : base(other) {}
		
		#endregion
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion

		private static readonly Caffeine.Jni.JMethod finalize_mid0;
		public void finalize() {
			finalize_mid0.CallVoid(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod destroy_mid1;
		public override void destroy() {
			destroy_mid1.CallVoid(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod getInputStream_mid2;
		public override java.io.InputStream getInputStream() {
			// Stream results come back as InputStreamJNIImpl and OutputStreamJNIImpl wrappers
			// around the Java stream references.
			return new java.io.InputStreamJNIImpl(getInputStream_mid2.CallObject(this)); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod getOutputStream_mid3;
		public override java.io.OutputStream getOutputStream() {
			return new java.io.OutputStreamJNIImpl(getOutputStream_mid3.CallObject(this)); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod exitValue_mid4;
		public override int exitValue() {
			return exitValue_mid4.CallInt(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod waitFor_mid5;
		public override int waitFor() {
			// Blocks for as long as the Java waitFor does, until the process ends, then returns
			// its int result unchanged.
			return waitFor_mid5.CallInt(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod getErrorStream_mid6;
		public override java.io.InputStream getErrorStream() {
			return new java.io.InputStreamJNIImpl(getErrorStream_mid6.CallObject(this)); //@generate end
		}

		static ProcessImpl() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/ProcessImpl");
			//@generate start
			finalize_mid0 = clazz.GetMethod("finalize", "()V");
			destroy_mid1 = clazz.GetMethod("destroy", "()V");
			getInputStream_mid2 = clazz.GetMethod("getInputStream", "()Ljava/io/InputStream;");
			getOutputStream_mid3 = clazz.GetMethod("getOutputStream", "()Ljava/io/OutputStream;");
			exitValue_mid4 = clazz.GetMethod("exitValue", "()I");
			waitFor_mid5 = clazz.GetMethod("waitFor", "()I");
			getErrorStream_mid6 = clazz.GetMethod("getErrorStream", "()Ljava/io/InputStream;");
			//@generate end
		}
	}

	/// <summary>
	/// Same pattern as TargetJNIImpl but without a value handle: only the four Annotation methods
	/// are bound.
	/// </summary>
	public sealed class OverrideJNIImpl : Object, Override, java.lang.annotation.Annotation {
		private static readonly Caffeine.Jni.JClass clazz;

		public OverrideJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion
		
		#region Properties
		
		#endregion
		
		#region Methods
		
		private static readonly Caffeine.Jni.JMethod equals_mid0;
		public bool equals(java.lang.Object arg0) {
			return equals_mid0.CallBoolean(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod toString_mid1;
		public String toString() {
			return new String(toString_mid1.CallObject(this)); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod hashCode_mid2;
		public int hashCode() {
			return hashCode_mid2.CallInt(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod annotationType_mid3;
		public java.lang.Class annotationType() {
			return new java.lang.Class(annotationType_mid3.CallObject(this)); //@generate end
		}
		
		#endregion
		
		static OverrideJNIImpl() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/Override");
			
			//@generate start
			equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
			annotationType_mid3 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
			//@generate end
		}
	}
	/// <summary>
	/// Only the Java class is resolved; no method handles of its own are bound.
	/// </summary>
	internal class CharacterData0E : CharacterData {
		private static readonly Caffeine.Jni.JClass clazz;
		
		#region Constructors
		
		protected CharacterData0E(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		
		public CharacterData0E(Caffeine.Jni.JObject other) : base(other) {}
		
		#endregion
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion

		
		static CharacterData0E() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/CharacterData0E");
			

		}
	}

	/// <summary>
	/// Same shape as CharacterData0E, bound to a different Java class name.
	/// </summary>
	internal class CharacterData02 : CharacterData {
		private static readonly Caffeine.Jni.JClass clazz;
		
		#region Constructors
		
		protected CharacterData02(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		
		public CharacterData02(Caffeine.Jni.JObject other) : base(other) {}
		
		#endregion
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion

		
		static CharacterData02() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/CharacterData02");
			

		}
	}
}
