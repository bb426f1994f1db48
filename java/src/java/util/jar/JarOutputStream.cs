/*
 * Bridges a Java JAR output stream to C# through JNI, resolving two constructors and putNextEntry
 * once. Each constructor builds the Java stream around the given output stream, and putNextEntry
 * forwards the entry to the Java object.
 */
using Caffeine.Jni;
using CaffeineLocale = Caffeine.Jni.Locale;
using CaffeineRuntime = Caffeine.Jni.Runtime;

namespace java.util.jar
{
	public class JarOutputStream : java.util.zip.ZipOutputStream
	{
		static readonly JClass clazz;
		static readonly JConstructor ctor0;
		static readonly JConstructor ctor1;
		static readonly JMethod putNextEntry_mid0;

		// Constructors ------------------------------------------------
		static JarOutputStream()
		{
			clazz = JClass.ForName("java/util/jar/JarOutputStream");
			
			// The first form also takes a Manifest, which is handed to the Java constructor
			// together with the stream.
			ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/util/jar/Manifest;)V");
			ctor1 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
			putNextEntry_mid0 = clazz.GetMethod("putNextEntry", "(Ljava/util/zip/ZipEntry;)V");
			
		}

		public JarOutputStream(java.io.OutputStream arg0, Manifest arg1) : base(ctor0, arg0, arg1)
		{
		}
		
		public JarOutputStream(java.io.OutputStream arg0) : base(ctor1, arg0)
		{
		}
		
		protected JarOutputStream(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		
		public JarOutputStream(JObject other) : base(other)
		{
		}
		
		// Methods ------------------------------------------------------
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		
		/// <summary>
		/// Overrides the zip stream's method, so a call made through a ZipOutputStream reference
		/// still reaches the JarOutputStream method looked up here.
		/// </summary>
		public override void putNextEntry(java.util.zip.ZipEntry arg0)
		{
			putNextEntry_mid0.CallVoid(this, arg0);

		}

	} /* End class JarOutputStream */

} /* End namespace java.util.jar */
