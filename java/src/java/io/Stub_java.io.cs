/*
 * Mirrors java.io.File in C#. A static constructor resolves the Java class, four constructors and
 * fifty-one methods by JNI name and descriptor. Each C# member then calls one cached handle on the
 * Java object behind this instance. Primitive results pass straight through typed calls such as
 * CallBoolean and CallLong. String and File results arrive as JObject and are wrapped in
 * java.lang.String or File. Array results are wrapped in JObjectArray, and their Elements are cast
 * to the C# array type. Static Java methods are called with a null target.
 */
using System;
using Caffeine.Jni;

namespace java.io {
   public class File : java.lang.Object, Serializable, java.lang.Comparable {
      /// <summary>
      /// These handles are set once in the static constructor and shared by all File instances. If
      /// any lookup there throws, the runtime raises TypeInitializationException, and every later
      /// use of File fails the same way.
      /// </summary>
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JConstructor ctor1;
      private static readonly JConstructor ctor2;
      private static readonly JConstructor ctor3;
      private static readonly JMethod compareTo_mid0;
      private static readonly JMethod compareTo_mid1;
      private static readonly JMethod getName_mid2;
      private static readonly JMethod length_mid3;
      private static readonly JMethod getCanonicalPath_mid4;
      private static readonly JMethod getParent_mid5;
      private static readonly JMethod isAbsolute_mid6;
      private static readonly JMethod setReadOnly_mid7;
      private static readonly JMethod list_mid8;
      private static readonly JMethod list_mid9;
      private static readonly JMethod delete_mid10;
      private static readonly JMethod exists_mid11;
      private static readonly JMethod getPath_mid12;
      private static readonly JMethod canExecute_mid13;
      private static readonly JMethod canRead_mid14;
      private static readonly JMethod canWrite_mid15;
      private static readonly JMethod createNewFile_mid16;
      private static readonly JMethod createTempFile_mid17;
      private static readonly JMethod createTempFile_mid18;
      private static readonly JMethod deleteOnExit_mid19;
      private static readonly JMethod getAbsoluteFile_mid20;
      private static readonly JMethod getAbsolutePath_mid21;
      private static readonly JMethod getCanonicalFile_mid22;
      private static readonly JMethod getFreeSpace_mid23;
      private static readonly JMethod getParentFile_mid24;
      private static readonly JMethod getTotalSpace_mid25;
      private static readonly JMethod getUsableSpace_mid26;
      private static readonly JMethod isDirectory_mid27;
      private static readonly JMethod isFile_mid28;
      private static readonly JMethod isHidden_mid29;
      private static readonly JMethod lastModified_mid30;
      private static readonly JMethod listFiles_mid31;
      private static readonly JMethod listFiles_mid32;
      private static readonly JMethod listFiles_mid33;
      private static readonly JMethod listRoots_mid34;
      private static readonly JMethod mkdir_mid35;
      private static readonly JMethod mkdirs_mid36;
      private static readonly JMethod renameTo_mid37;
      private static readonly JMethod setExecutable_mid38;
      private static readonly JMethod setExecutable_mid39;
      private static readonly JMethod setLastModified_mid40;
      private static readonly JMethod setReadable_mid41;
      private static readonly JMethod setReadable_mid42;
      private static readonly JMethod setWritable_mid43;
      private static readonly JMethod setWritable_mid44;
      private static readonly JMethod toPath_mid45;
      private static readonly JMethod toURI_mid46;
      private static readonly JMethod toURL_mid47;
      private static readonly JMethod equals_mid48;
      private static readonly JMethod toString_mid49;
      private static readonly JMethod hashCode_mid50;

      static File() {
         clazz = JClass.ForName("java/io/File");
         // Each constructor descriptor lists its parameter types and returns void (V). For
         // example, ctor0 takes two Strings and backs File(String, String).
         ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
         ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
         ctor2 = clazz.GetConstructor("(Ljava/io/File;Ljava/lang/String;)V");
         ctor3 = clazz.GetConstructor("(Ljava/net/URI;)V");
         // There are two compareTo handles. The Object descriptor serves the Comparable interface,
         // and the File descriptor serves the typed overload.
         compareTo_mid0 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
         compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/io/File;)I");
         getName_mid2 = clazz.GetMethod("getName", "()Ljava/lang/String;");
         length_mid3 = clazz.GetMethod("length", "()J");
         getCanonicalPath_mid4 = clazz.GetMethod("getCanonicalPath", "()Ljava/lang/String;");
         getParent_mid5 = clazz.GetMethod("getParent", "()Ljava/lang/String;");
         isAbsolute_mid6 = clazz.GetMethod("isAbsolute", "()Z");
         setReadOnly_mid7 = clazz.GetMethod("setReadOnly", "()Z");
         list_mid8 = clazz.GetMethod("list", "()[Ljava/lang/String;");
         list_mid9 = clazz.GetMethod("list", "(Ljava/io/FilenameFilter;)[Ljava/lang/String;");
         delete_mid10 = clazz.GetMethod("delete", "()Z");
         exists_mid11 = clazz.GetMethod("exists", "()Z");
         getPath_mid12 = clazz.GetMethod("getPath", "()Ljava/lang/String;");
         canExecute_mid13 = clazz.GetMethod("canExecute", "()Z");
         canRead_mid14 = clazz.GetMethod("canRead", "()Z");
         canWrite_mid15 = clazz.GetMethod("canWrite", "()Z");
         createNewFile_mid16 = clazz.GetMethod("createNewFile", "()Z");
         // Static Java methods are resolved with GetStaticMethod and later called with a null
         // target instead of this.
         createTempFile_mid17 = clazz.GetStaticMethod("createTempFile", "(Ljava/lang/String;Ljava/lang/String;Ljava/io/File;)Ljava/io/File;");
         createTempFile_mid18 = clazz.GetStaticMethod("createTempFile", "(Ljava/lang/String;Ljava/lang/String;)Ljava/io/File;");
         deleteOnExit_mid19 = clazz.GetMethod("deleteOnExit", "()V");
         getAbsoluteFile_mid20 = clazz.GetMethod("getAbsoluteFile", "()Ljava/io/File;");
         getAbsolutePath_mid21 = clazz.GetMethod("getAbsolutePath", "()Ljava/lang/String;");
         getCanonicalFile_mid22 = clazz.GetMethod("getCanonicalFile", "()Ljava/io/File;");
         getFreeSpace_mid23 = clazz.GetMethod("getFreeSpace", "()J");
         getParentFile_mid24 = clazz.GetMethod("getParentFile", "()Ljava/io/File;");
         getTotalSpace_mid25 = clazz.GetMethod("getTotalSpace", "()J");
         getUsableSpace_mid26 = clazz.GetMethod("getUsableSpace", "()J");
         isDirectory_mid27 = clazz.GetMethod("isDirectory", "()Z");
         isFile_mid28 = clazz.GetMethod("isFile", "()Z");
         isHidden_mid29 = clazz.GetMethod("isHidden", "()Z");
         lastModified_mid30 = clazz.GetMethod("lastModified", "()J");
         listFiles_mid31 = clazz.GetMethod("listFiles", "(Ljava/io/FilenameFilter;)[Ljava/io/File;");
         listFiles_mid32 = clazz.GetMethod("listFiles", "()[Ljava/io/File;");
         listFiles_mid33 = clazz.GetMethod("listFiles", "(Ljava/io/FileFilter;)[Ljava/io/File;");
         listRoots_mid34 = clazz.GetStaticMethod("listRoots", "()[Ljava/io/File;");
         mkdir_mid35 = clazz.GetMethod("mkdir", "()Z");
         mkdirs_mid36 = clazz.GetMethod("mkdirs", "()Z");
         renameTo_mid37 = clazz.GetMethod("renameTo", "(Ljava/io/File;)Z");
         // The descriptors (Z)Z and (ZZ)Z tell the one-flag and two-flag overloads apart. Both
         // return the Java boolean result.
         setExecutable_mid38 = clazz.GetMethod("setExecutable", "(Z)Z");
         setExecutable_mid39 = clazz.GetMethod("setExecutable", "(ZZ)Z");
         setLastModified_mid40 = clazz.GetMethod("setLastModified", "(J)Z");
         setReadable_mid41 = clazz.GetMethod("setReadable", "(ZZ)Z");
         setReadable_mid42 = clazz.GetMethod("setReadable", "(Z)Z");
         setWritable_mid43 = clazz.GetMethod("setWritable", "(ZZ)Z");
         setWritable_mid44 = clazz.GetMethod("setWritable", "(Z)Z");
         toPath_mid45 = clazz.GetMethod("toPath", "()Ljava/nio/file/Path;");
         toURI_mid46 = clazz.GetMethod("toURI", "()Ljava/net/URI;");
         toURL_mid47 = clazz.GetMethod("toURL", "()Ljava/net/URL;");
         equals_mid48 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
         toString_mid49 = clazz.GetMethod("toString", "()Ljava/lang/String;");
         hashCode_mid50 = clazz.GetMethod("hashCode", "()I");
      }

      /// <summary>
      /// Each public constructor hands its matching constructor handle and its arguments to the
      /// base constructor.
      /// </summary>
      public File(java.lang.String arg0, java.lang.String arg1) : base(ctor0, arg0, arg1) {}

      public File(java.lang.String arg0) : base(ctor1, arg0) {}

      public File(File arg0, java.lang.String arg1) : base(ctor2, arg0, arg1) {}

      public File(java.net.URI arg0) : base(ctor3, arg0) {}

      /// <summary>
      /// Lets a subclass supply its own constructor handle and arguments.
      /// </summary>
      protected File(JConstructor ctr, params object[] args) : base (ctr, args) {}

      /// <summary>
      /// Wraps a Java reference that already exists. createTempFile, getAbsoluteFile and the other
      /// members that return File build their results through this constructor.
      /// </summary>
      public File(JObject other) : base(other) {}

      public new static JClass JClass {get {return clazz;}}

      /// <summary>
      /// C# overload resolution picks this overload when the argument's static type is Object. A
      /// File argument binds to the more specific typed overload below.
      /// </summary>
      public virtual int compareTo(java.lang.Object arg0) {
         int retValue = compareTo_mid0.CallInt(this, arg0);
         return retValue;
      }

      public virtual int compareTo(java.io.File arg0) {
         int retValue = compareTo_mid1.CallInt(this, arg0);
         return retValue;
      }

      public virtual java.lang.String getName() {
         // The string result comes back as a JObject and is wrapped in a new java.lang.String.
         java.lang.String retValue = new java.lang.String(getName_mid2.CallObject(this));
         return retValue;
      }

      /// <summary>
      /// The file size in bytes arrives as a Java long and is returned as a C# 64-bit long.
      /// </summary>
      public virtual long length() {
         long retValue = length_mid3.CallLong(this);
         return retValue;
      }

      public virtual java.lang.String getCanonicalPath() {
         java.lang.String retValue = new java.lang.String(getCanonicalPath_mid4.CallObject(this));
         return retValue;
      }

      public virtual java.lang.String getParent() {
         java.lang.String retValue = new java.lang.String(getParent_mid5.CallObject(this));
         return retValue;
      }

      public virtual bool isAbsolute() {
         bool retValue = isAbsolute_mid6.CallBoolean(this);
         return retValue;
      }

      public virtual bool setReadOnly() {
         bool retValue = setReadOnly_mid7.CallBoolean(this);
         return retValue;
      }

      /// <summary>
      /// JObjectArray wraps the returned Java array. The cast to String[] throws
      /// InvalidCastException at runtime unless Elements really is a String[].
      /// </summary>
      public virtual java.lang.String[] list() {
         JObject @return = list_mid8.CallObject(this);
         JObjectArray array = new JObjectArray(@return);
         return (java.lang.String[]) array.Elements;
      }

      /// <summary>
      /// Converts the result the same way as list(); arg0 is passed to Java, which uses it to
      /// choose which names to keep.
      /// </summary>
      public virtual java.lang.String[] list(java.io.FilenameFilter arg0) {
         java.lang.String[] retValue;
         JObject @return = list_mid9.CallObject(this, arg0);
         JObjectArray array = new JObjectArray(@return);
         retValue = (java.lang.String[]) array.Elements;
         return retValue;
      }

      public virtual bool delete() {
         bool retValue = delete_mid10.CallBoolean(this);
         return retValue;
      }

      public virtual bool exists() {
         bool retValue = exists_mid11.CallBoolean(this);
         return retValue;
      }

      public virtual java.lang.String getPath() {
         java.lang.String retValue = new java.lang.String(getPath_mid12.CallObject(this));
         return retValue;
      }

      public virtual bool canExecute() {
         bool retValue = canExecute_mid13.CallBoolean(this);
         return retValue;
      }

      public virtual bool canRead() {
         bool retValue = canRead_mid14.CallBoolean(this);
         return retValue;
      }

      public virtual bool canWrite() {
         bool retValue = canWrite_mid15.CallBoolean(this);
         return retValue;
      }

      public virtual bool createNewFile() {
         bool retValue = createNewFile_mid16.CallBoolean(this);
         return retValue;
      }

      /// <summary>
      /// The target is null because createTempFile is static in Java. arg2 names the directory in
      /// which to create the file.
      /// </summary>
      public static java.io.File createTempFile(java.lang.String arg0, java.lang.String arg1, File arg2) {
         File retValue = new File(createTempFile_mid17.CallObject(null, arg0, arg1, arg2));
         return retValue;
      }

      /// <summary>
      /// This two-argument form leaves the choice of directory to Java's default temporary
      /// directory.
      /// </summary>
      public static java.io.File createTempFile(java.lang.String arg0, java.lang.String arg1) {
         File retValue = new File(createTempFile_mid18.CallObject(null, arg0, arg1));
         return retValue;
      }

      public virtual void deleteOnExit() {
         deleteOnExit_mid19.CallVoid(this);
      }

      /// <summary>
      /// The Java result is a separate File object, wrapped here in a new C# File; this instance is
      /// left as it was.
      /// </summary>
      public virtual java.io.File getAbsoluteFile() {
         File retValue = new File(getAbsoluteFile_mid20.CallObject(this));
         return retValue;
      }

      public virtual java.lang.String getAbsolutePath() {
         java.lang.String retValue = new java.lang.String(getAbsolutePath_mid21.CallObject(this));
         return retValue;
      }

      public virtual java.io.File getCanonicalFile() {
         File retValue = new File(getCanonicalFile_mid22.CallObject(this));
         return retValue;
      }

      /// <summary>
      /// getFreeSpace, getTotalSpace and getUsableSpace each return a byte count from the Java side
      /// as a 64-bit value.
      /// </summary>
      public virtual long getFreeSpace() {
         long retValue = getFreeSpace_mid23.CallLong(this);
         return retValue;
      }

      public virtual java.io.File getParentFile() {
         File retValue = new File(getParentFile_mid24.CallObject(this));
         return retValue;
      }

      public virtual long getTotalSpace() {
         long retValue = getTotalSpace_mid25.CallLong(this);
         return retValue;
      }

      public virtual long getUsableSpace() {
         long retValue = getUsableSpace_mid26.CallLong(this);
         return retValue;
      }

      public virtual bool isDirectory() {
         bool retValue = isDirectory_mid27.CallBoolean(this);
         return retValue;
      }

      public virtual bool isFile() {
         bool retValue = isFile_mid28.CallBoolean(this);
         return retValue;
      }

      public virtual bool isHidden() {
         bool retValue = isHidden_mid29.CallBoolean(this);
         return retValue;
      }

      /// <summary>
      /// Java reports the time as milliseconds since the epoch in a long. setLastModified takes the
      /// same unit.
      /// </summary>
      public virtual long lastModified() {
         long retValue = lastModified_mid30.CallLong(this);
         return retValue;
      }

      /// <summary>
      /// All three listFiles overloads convert their result like list(). They differ only in which
      /// Java filter type, if any, is passed, and each casts Elements to File[].
      /// </summary>
      public virtual java.io.File[] listFiles(java.io.FilenameFilter arg0) {
         File[] retValue;
         JObject @return = listFiles_mid31.CallObject(this, arg0);
         JObjectArray array = new JObjectArray(@return);
         retValue = (File[]) array.Elements;
         return retValue;
      }

      public virtual java.io.File[] listFiles() {
         JObject @return = listFiles_mid32.CallObject(this);
         JObjectArray array = new JObjectArray(@return);
         return (File[]) array.Elements;
      }

      public virtual java.io.File[] listFiles(java.io.FileFilter arg0) {
         File[] retValue;
         JObject @return = listFiles_mid33.CallObject(this, arg0);
         JObjectArray array = new JObjectArray(@return);
         retValue = (File[]) array.Elements;
         return retValue;
      }

      /// <summary>
      /// This static call needs no File instance, so it uses a null target.
      /// </summary>
      public static java.io.File[] listRoots() {
         JObject @return = listRoots_mid34.CallObject(null);
         JObjectArray array = new JObjectArray(@return);
         return (File[]) array.Elements;
      }

      public virtual bool mkdir() {
         bool retValue = mkdir_mid35.CallBoolean(this);
         return retValue;
      }

      public virtual bool mkdirs() {
         bool retValue = mkdirs_mid36.CallBoolean(this);
         return retValue;
      }

      public virtual bool renameTo(java.io.File arg0) {
         bool retValue = renameTo_mid37.CallBoolean(this, arg0);
         return retValue;
      }

      public virtual bool setExecutable(bool arg0) {
         bool retValue = setExecutable_mid38.CallBoolean(this, arg0);
         return retValue;
      }

      /// <summary>
      /// The second flag is Java's owner-only setting. The single-flag overload is Java's shorthand
      /// for calling this one with that flag set to true.
      /// </summary>
      public virtual bool setExecutable(bool arg0, bool arg1) {
         bool retValue = setExecutable_mid39.CallBoolean(this, arg0, arg1);
         return retValue;
      }

      /// <summary>
      /// arg0 is in milliseconds since the epoch, the same unit lastModified returns.
      /// </summary>
      public virtual bool setLastModified(long arg0) {
         bool retValue = setLastModified_mid40.CallBoolean(this, arg0);
         return retValue;
      }

      public virtual bool setReadable(bool arg0, bool arg1) {
         bool retValue = setReadable_mid41.CallBoolean(this, arg0, arg1);
         return retValue;
      }

      public virtual bool setReadable(bool arg0) {
         bool retValue = setReadable_mid42.CallBoolean(this, arg0);
         return retValue;
      }

      public virtual bool setWritable(bool arg0, bool arg1) {
         bool retValue = setWritable_mid43.CallBoolean(this, arg0, arg1);
         return retValue;
      }

      public virtual bool setWritable(bool arg0) {
         bool retValue = setWritable_mid44.CallBoolean(this, arg0);
         return retValue;
      }

      /// <summary>
      /// java.nio.file.Path is a Java interface, so the result is wrapped in the concrete
      /// PathJNIImpl class and returned as Path.
      /// </summary>
      public virtual java.nio.file.Path toPath() {
         java.nio.file.PathJNIImpl retValue = new java.nio.file.PathJNIImpl(toPath_mid45.CallObject(this));
         return retValue;
      }

      public virtual java.net.URI toURI() {
         java.net.URI retValue = new java.net.URI(toURI_mid46.CallObject(this));
         return retValue;
      }

      public virtual java.net.URL toURL() {
         java.net.URL retValue = new java.net.URL(toURL_mid47.CallObject(this));
         return retValue;
      }

      /// <summary>
      /// equals, toString and hashCode override the base members and defer to Java. Two wrappers
      /// are therefore compared by the Java File's own rules, not by C# reference.
      /// </summary>
      public override bool equals(java.lang.Object arg0) {
         bool retValue = equals_mid48.CallBoolean(this, arg0);
         return retValue;
      }

      public override java.lang.String toString() {
         java.lang.String retValue = new java.lang.String(toString_mid49.CallObject(this));
         return retValue;
      }

      public override int hashCode() {
         int retValue = hashCode_mid50.CallInt(this);
         return retValue;
      }

      /// <summary>
      /// This is a compile-time constant, so C# copies it into callers' code and never reads it
      /// from the JVM through clazz. For example, joining "a" and "b" with separatorChar gives a\b.
      /// </summary>
      public const char separatorChar = '\\';

      /// <summary>
      /// Separates entries in a list of paths; for example, two directories x and y joined with it
      /// give "x;y".
      /// </summary>
      public const char pathSeparatorChar = ';';
   }

}
