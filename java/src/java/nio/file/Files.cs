/*
 * Exposes Java's java.nio.file.Files static utility methods to C# through the JNI wrapper types
 * imported here. The static constructor resolves the Java class once, then looks up each static
 * method by its name and JNI type signature, storing the handles in readonly static fields. Each
 * public method picks its handle, boxes its arguments into an object array, and invokes it with a
 * null target because the Java methods are static. Long and boolean results come back directly,
 * void calls return nothing, object results are wrapped in C# proxy types, and the byte array
 * result is read out as a C# byte[]. C# runs the static constructor before the first member
 * access, so the handles are always set before any wrapper method uses them.
 */
using Caffeine.Jni;
using Caffeine.Jni.IO;
using Caffeine.Jni.Util;
using Caffeine.Jni.Util.Concurrent;
using Caffeine.Jni.Runtime;
using Caffeine.Jni.Net;
using Caffeine.Jni.Text;
using Caffeine.Jni.Time;

namespace java.nio.file
{

    /// <summary>
    /// Static facade over the Java Files class; every callable member is static and forwards to the
    /// JVM, while the two constructors only let a Files reference wrap or create a Java object
    /// through the base class.
    /// </summary>
    public sealed class Files : java.lang.Object
    {
        /// <summary>
        /// Handle to the Java class, loaded once in the static constructor and also returned by the
        /// JClass property; every method handle below is looked up from it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Each JMethod field holds one resolved static method; the numeric suffix only keeps
        /// overloads with the same Java name apart, so write_mid1 and write_mid2 both call "write"
        /// but with different signatures.
        /// </summary>
        private static readonly JMethod size_mid0;
        private static readonly JMethod write_mid1;
        private static readonly JMethod write_mid2;
        /// <summary>
        /// The three copy handles differ by parameter list: stream to path, path to stream, and
        /// path to path, and only the last returns a Path instead of a long.
        /// </summary>
        private static readonly JMethod copy_mid3;
        private static readonly JMethod copy_mid4;
        private static readonly JMethod copy_mid5;
        private static readonly JMethod delete_mid6;
        private static readonly JMethod exists_mid7;
        private static readonly JMethod createDirectory_mid8;
        private static readonly JMethod createTempFile_mid9;
        private static readonly JMethod createTempFile_mid10;
        private static readonly JMethod getLastModifiedTime_mid11;
        private static readonly JMethod isDirectory_mid12;
        private static readonly JMethod isHidden_mid13;
        private static readonly JMethod setLastModifiedTime_mid14;
        private static readonly JMethod getOwner_mid15;
        /// <summary>
        /// Three overloads of newDirectoryStream: a glob string, a filter object, or the path
        /// alone; the overload is picked by the C# parameter types and fixed by the signature
        /// resolved for each handle.
        /// </summary>
        private static readonly JMethod newDirectoryStream_mid16;
        private static readonly JMethod newDirectoryStream_mid17;
        private static readonly JMethod newDirectoryStream_mid18;
        private static readonly JMethod getAttribute_mid19;
        private static readonly JMethod isReadable_mid20;
        private static readonly JMethod isWritable_mid21;
        private static readonly JMethod move_mid22;
        private static readonly JMethod newInputStream_mid23;
        private static readonly JMethod setAttribute_mid24;
        private static readonly JMethod newOutputStream_mid25;
        private static readonly JMethod setOwner_mid26;
        private static readonly JMethod readAttributes_mid27;
        private static readonly JMethod readAttributes_mid28;
        private static readonly JMethod deleteIfExists_mid29;
        private static readonly JMethod getFileAttributeView_mid30;
        private static readonly JMethod isSymbolicLink_mid31;
        private static readonly JMethod createLink_mid32;
        private static readonly JMethod createSymbolicLink_mid33;
        private static readonly JMethod getFileStore_mid34;
        private static readonly JMethod isSameFile_mid35;
        private static readonly JMethod newByteChannel_mid36;
        private static readonly JMethod newByteChannel_mid37;
        private static readonly JMethod readSymbolicLink_mid38;
        private static readonly JMethod isRegularFile_mid39;
        private static readonly JMethod createDirectories_mid40;
        private static readonly JMethod createFile_mid41;
        private static readonly JMethod createTempDirectory_mid42;
        private static readonly JMethod createTempDirectory_mid43;
        private static readonly JMethod getPosixFilePermissions_mid44;
        private static readonly JMethod isExecutable_mid45;
        private static readonly JMethod newBufferedReader_mid46;
        private static readonly JMethod newBufferedWriter_mid47;
        private static readonly JMethod notExists_mid48;
        private static readonly JMethod probeContentType_mid49;
        private static readonly JMethod readAllBytes_mid50;
        private static readonly JMethod readAllLines_mid51;
        private static readonly JMethod setPosixFilePermissions_mid52;
        /// <summary>
        /// Two walkFileTree handles: one takes only the start path and visitor, the other adds an
        /// option set and an int depth before the visitor.
        /// </summary>
        private static readonly JMethod walkFileTree_mid53;
        private static readonly JMethod walkFileTree_mid54;
        /// <summary>
        /// Runs once per application domain before first use of Files; a lookup whose name or
        /// signature does not match the Java class would surface here rather than at the later
        /// call.
        /// </summary>
        static Files()
        {
            // JNI class names use slashes rather than dots, so the Java class java.nio.file.Files
            // is named "java/nio/file/Files".
            clazz = JClass.ForName("java/nio/file/Files");
            // JNI signature syntax: parameters inside the parentheses, return type after;
            // "Ljava/nio/file/Path;" is one Path parameter and "J" is a Java long, which is why
            // size uses CallLong.
            size_mid0 = clazz.GetStaticMethod("size", "(Ljava/nio/file/Path;)J");
            // Java varargs such as OpenOption... compile to an array parameter, written
            // "[Ljava/nio/file/OpenOption;", so C# callers pass an explicit OpenOption[] as the
            // last argument.
            write_mid1 = clazz.GetStaticMethod("write", "(Ljava/nio/file/Path;Ljava/lang/Iterable;Ljava/nio/charset/Charset;[Ljava/nio/file/OpenOption;)Ljava/nio/file/Path;");
            // "[B" is a Java byte array; the C# byte[] passed to write is forwarded for this
            // parameter.
            write_mid2 = clazz.GetStaticMethod("write", "(Ljava/nio/file/Path;[B[Ljava/nio/file/OpenOption;)Ljava/nio/file/Path;");
            copy_mid3 = clazz.GetStaticMethod("copy", "(Ljava/io/InputStream;Ljava/nio/file/Path;[Ljava/nio/file/CopyOption;)J");
            copy_mid4 = clazz.GetStaticMethod("copy", "(Ljava/nio/file/Path;Ljava/io/OutputStream;)J");
            copy_mid5 = clazz.GetStaticMethod("copy", "(Ljava/nio/file/Path;Ljava/nio/file/Path;[Ljava/nio/file/CopyOption;)Ljava/nio/file/Path;");
            // "V" marks a void return, so delete is invoked with CallVoid and yields no value.
            delete_mid6 = clazz.GetStaticMethod("delete", "(Ljava/nio/file/Path;)V");
            // "Z" is a Java boolean; every handle whose signature ends in Z is called with
            // CallBoolean.
            exists_mid7 = clazz.GetStaticMethod("exists", "(Ljava/nio/file/Path;[Ljava/nio/file/LinkOption;)Z");
            createDirectory_mid8 = clazz.GetStaticMethod("createDirectory", "(Ljava/nio/file/Path;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/file/Path;");
            createTempFile_mid9 = clazz.GetStaticMethod("createTempFile", "(Ljava/nio/file/Path;Ljava/lang/String;Ljava/lang/String;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/file/Path;");
            createTempFile_mid10 = clazz.GetStaticMethod("createTempFile", "(Ljava/lang/String;Ljava/lang/String;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/file/Path;");
            getLastModifiedTime_mid11 = clazz.GetStaticMethod("getLastModifiedTime", "(Ljava/nio/file/Path;[Ljava/nio/file/LinkOption;)Ljava/nio/file/attribute/FileTime;");
            isDirectory_mid12 = clazz.GetStaticMethod("isDirectory", "(Ljava/nio/file/Path;[Ljava/nio/file/LinkOption;)Z");
            isHidden_mid13 = clazz.GetStaticMethod("isHidden", "(Ljava/nio/file/Path;)Z");
            setLastModifiedTime_mid14 = clazz.GetStaticMethod("setLastModifiedTime", "(Ljava/nio/file/Path;Ljava/nio/file/attribute/FileTime;)Ljava/nio/file/Path;");
            getOwner_mid15 = clazz.GetStaticMethod("getOwner", "(Ljava/nio/file/Path;[Ljava/nio/file/LinkOption;)Ljava/nio/file/attribute/UserPrincipal;");
            newDirectoryStream_mid16 = clazz.GetStaticMethod("newDirectoryStream", "(Ljava/nio/file/Path;Ljava/lang/String;)Ljava/nio/file/DirectoryStream;");
            // A nested Java type is named with a dollar sign, so DirectoryStream$Filter here
            // corresponds to the C# type DirectoryStream_Filter used by the matching wrapper
            // method.
            newDirectoryStream_mid17 = clazz.GetStaticMethod("newDirectoryStream", "(Ljava/nio/file/Path;Ljava/nio/file/DirectoryStream$Filter;)Ljava/nio/file/DirectoryStream;");
            newDirectoryStream_mid18 = clazz.GetStaticMethod("newDirectoryStream", "(Ljava/nio/file/Path;)Ljava/nio/file/DirectoryStream;");
            getAttribute_mid19 = clazz.GetStaticMethod("getAttribute", "(Ljava/nio/file/Path;Ljava/lang/String;[Ljava/nio/file/LinkOption;)Ljava/lang/Object;");
            isReadable_mid20 = clazz.GetStaticMethod("isReadable", "(Ljava/nio/file/Path;)Z");
            isWritable_mid21 = clazz.GetStaticMethod("isWritable", "(Ljava/nio/file/Path;)Z");
            move_mid22 = clazz.GetStaticMethod("move", "(Ljava/nio/file/Path;Ljava/nio/file/Path;[Ljava/nio/file/CopyOption;)Ljava/nio/file/Path;");
            newInputStream_mid23 = clazz.GetStaticMethod("newInputStream", "(Ljava/nio/file/Path;[Ljava/nio/file/OpenOption;)Ljava/io/InputStream;");
            setAttribute_mid24 = clazz.GetStaticMethod("setAttribute", "(Ljava/nio/file/Path;Ljava/lang/String;Ljava/lang/Object;[Ljava/nio/file/LinkOption;)Ljava/nio/file/Path;");
            newOutputStream_mid25 = clazz.GetStaticMethod("newOutputStream", "(Ljava/nio/file/Path;[Ljava/nio/file/OpenOption;)Ljava/io/OutputStream;");
            setOwner_mid26 = clazz.GetStaticMethod("setOwner", "(Ljava/nio/file/Path;Ljava/nio/file/attribute/UserPrincipal;)Ljava/nio/file/Path;");
            // This readAttributes overload takes an attribute string and returns a java.util.Map;
            // the next one takes a Class and returns BasicFileAttributes, and the C# overloads
            // differ the same way by their second parameter.
            readAttributes_mid27 = clazz.GetStaticMethod("readAttributes", "(Ljava/nio/file/Path;Ljava/lang/String;[Ljava/nio/file/LinkOption;)Ljava/util/Map;");
            readAttributes_mid28 = clazz.GetStaticMethod("readAttributes", "(Ljava/nio/file/Path;Ljava/lang/Class;[Ljava/nio/file/LinkOption;)Ljava/nio/file/attribute/BasicFileAttributes;");
            deleteIfExists_mid29 = clazz.GetStaticMethod("deleteIfExists", "(Ljava/nio/file/Path;)Z");
            getFileAttributeView_mid30 = clazz.GetStaticMethod("getFileAttributeView", "(Ljava/nio/file/Path;Ljava/lang/Class;[Ljava/nio/file/LinkOption;)Ljava/nio/file/attribute/FileAttributeView;");
            isSymbolicLink_mid31 = clazz.GetStaticMethod("isSymbolicLink", "(Ljava/nio/file/Path;)Z");
            createLink_mid32 = clazz.GetStaticMethod("createLink", "(Ljava/nio/file/Path;Ljava/nio/file/Path;)Ljava/nio/file/Path;");
            createSymbolicLink_mid33 = clazz.GetStaticMethod("createSymbolicLink", "(Ljava/nio/file/Path;Ljava/nio/file/Path;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/file/Path;");
            getFileStore_mid34 = clazz.GetStaticMethod("getFileStore", "(Ljava/nio/file/Path;)Ljava/nio/file/FileStore;");
            isSameFile_mid35 = clazz.GetStaticMethod("isSameFile", "(Ljava/nio/file/Path;Ljava/nio/file/Path;)Z");
            // The Set parameter is the raw java.util.Set type; JNI signatures carry no generic
            // arguments, so the element type is not checked at this boundary.
            newByteChannel_mid36 = clazz.GetStaticMethod("newByteChannel", "(Ljava/nio/file/Path;Ljava/util/Set;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/channels/SeekableByteChannel;");
            newByteChannel_mid37 = clazz.GetStaticMethod("newByteChannel", "(Ljava/nio/file/Path;[Ljava/nio/file/OpenOption;)Ljava/nio/channels/SeekableByteChannel;");
            readSymbolicLink_mid38 = clazz.GetStaticMethod("readSymbolicLink", "(Ljava/nio/file/Path;)Ljava/nio/file/Path;");
            isRegularFile_mid39 = clazz.GetStaticMethod("isRegularFile", "(Ljava/nio/file/Path;[Ljava/nio/file/LinkOption;)Z");
            createDirectories_mid40 = clazz.GetStaticMethod("createDirectories", "(Ljava/nio/file/Path;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/file/Path;");
            createFile_mid41 = clazz.GetStaticMethod("createFile", "(Ljava/nio/file/Path;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/file/Path;");
            createTempDirectory_mid42 = clazz.GetStaticMethod("createTempDirectory", "(Ljava/nio/file/Path;Ljava/lang/String;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/file/Path;");
            createTempDirectory_mid43 = clazz.GetStaticMethod("createTempDirectory", "(Ljava/lang/String;[Ljava/nio/file/attribute/FileAttribute;)Ljava/nio/file/Path;");
            getPosixFilePermissions_mid44 = clazz.GetStaticMethod("getPosixFilePermissions", "(Ljava/nio/file/Path;[Ljava/nio/file/LinkOption;)Ljava/util/Set;");
            isExecutable_mid45 = clazz.GetStaticMethod("isExecutable", "(Ljava/nio/file/Path;)Z");
            newBufferedReader_mid46 = clazz.GetStaticMethod("newBufferedReader", "(Ljava/nio/file/Path;Ljava/nio/charset/Charset;)Ljava/io/BufferedReader;");
            newBufferedWriter_mid47 = clazz.GetStaticMethod("newBufferedWriter", "(Ljava/nio/file/Path;Ljava/nio/charset/Charset;[Ljava/nio/file/OpenOption;)Ljava/io/BufferedWriter;");
            notExists_mid48 = clazz.GetStaticMethod("notExists", "(Ljava/nio/file/Path;[Ljava/nio/file/LinkOption;)Z");
            probeContentType_mid49 = clazz.GetStaticMethod("probeContentType", "(Ljava/nio/file/Path;)Ljava/lang/String;");
            // Returns "[B", a Java byte array, which readAllBytes below converts into a C# byte[].
            readAllBytes_mid50 = clazz.GetStaticMethod("readAllBytes", "(Ljava/nio/file/Path;)[B");
            readAllLines_mid51 = clazz.GetStaticMethod("readAllLines", "(Ljava/nio/file/Path;Ljava/nio/charset/Charset;)Ljava/util/List;");
            setPosixFilePermissions_mid52 = clazz.GetStaticMethod("setPosixFilePermissions", "(Ljava/nio/file/Path;Ljava/util/Set;)Ljava/nio/file/Path;");
            walkFileTree_mid53 = clazz.GetStaticMethod("walkFileTree", "(Ljava/nio/file/Path;Ljava/nio/file/FileVisitor;)Ljava/nio/file/Path;");
            // "I" is a Java int; in the walkFileTree wrapper the C# int argument is boxed into the
            // argument array at this position, between the Set and the visitor.
            walkFileTree_mid54 = clazz.GetStaticMethod("walkFileTree", "(Ljava/nio/file/Path;Ljava/util/Set;ILjava/nio/file/FileVisitor;)Ljava/nio/file/Path;");
        }

        /// <summary>
        /// Creates a new Java object through the base class using a given constructor handle and
        /// arguments; protected so only derived code can call it, though the class is sealed.
        /// </summary>
        protected Files(JConstructor ctr, params object[] args)
                       : base(ctr, args)
        {

        }

        /// <summary>
        /// Wraps an existing Java object reference, letting a returned JObject be viewed as Files.
        /// </summary>
        public Files(JObject other)
               : base(other)
        {

        }

        /// <summary>
        /// Hides the inherited static JClass member with this type's own class handle, so
        /// Files.JClass yields the Files class rather than java.lang.Object's.
        /// </summary>
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Passes null as the target since the Java method is static; the Path is boxed into the
        /// argument array and the Java long result is returned as a C# long.
        /// </summary>
        public static long size(java.nio.file.Path arg0)
        {

            JMethod method = size_mid0;
            long result;
            
            result = method.CallLong(null, new object[] { arg0 });
            return result;
        }

        /// <summary>
        /// Writes the lines from the Iterable using the given Charset and options; the Path the
        /// Java method returns is wrapped in PathJNIImpl, the concrete C# type used for every Path
        /// result in this class.
        /// </summary>
        public static java.nio.file.Path write(java.nio.file.Path arg0, java.lang.Iterable arg1, java.nio.charset.Charset arg2, java.nio.file.OpenOption[] arg3)
        {

            JMethod method = write_mid1;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2, arg3 }));
     
            return result;
        }

        /// <summary>
        /// Writes the byte array with the given options; argument order in the array must match the
        /// resolved signature: path, bytes, options.
        /// </summary>
        public static java.nio.file.Path write(java.nio.file.Path arg0, byte[] arg1, java.nio.file.OpenOption[] arg2)
        {

            JMethod method = write_mid2;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));
     
            return result;
        }

        /// <summary>
        /// Copies from the Java InputStream into the file at arg1; the long result is the count the
        /// Java method returns, passed through unchanged by CallLong.
        /// </summary>
        public static long copy(java.io.InputStream arg0, java.nio.file.Path arg1, java.nio.file.CopyOption[] arg2)
        {

            JMethod method = copy_mid3;
            long result;
            
            result = method.CallLong(null, new object[] { arg0, arg1, arg2 });
            return result;
        }

        /// <summary>
        /// Copies the file's contents to the output stream and returns the Java long result; this
        /// overload takes no option array, matching its two-parameter signature.
        /// </summary>
        public static long copy(java.nio.file.Path arg0, java.io.OutputStream arg1)
        {

            JMethod method = copy_mid4;
            long result;
            
            result = method.CallLong(null, new object[] { arg0, arg1 });
            return result;
        }

        /// <summary>
        /// Copies one path to another with the given copy options, and unlike the stream overloads
        /// returns a wrapped Path rather than a long.
        /// </summary>
        public static java.nio.file.Path copy(java.nio.file.Path arg0, java.nio.file.Path arg1, java.nio.file.CopyOption[] arg2)
        {

            JMethod method = copy_mid5;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));
     
            return result;
        }

        /// <summary>
        /// Calls the handle directly with CallVoid; any Java exception raised by the deletion is
        /// handled by the JNI wrapper library, not by this method.
        /// </summary>
        public static void delete(java.nio.file.Path arg0)
        {

            delete_mid6.CallVoid(null, new object[] { arg0 });
        }

        /// <summary>
        /// The LinkOption array is forwarded as the Java varargs array; an empty array means no
        /// options, as for any Java varargs call.
        /// </summary>
        public static bool exists(java.nio.file.Path arg0, java.nio.file.LinkOption[] arg1)
        {

            JMethod method = exists_mid7;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0, arg1 });
            return result;
        }

        /// <summary>
        /// Creates one directory with the given attributes and wraps the returned Path;
        /// createDirectories further down calls a different Java method with the same parameter
        /// shape.
        /// </summary>
        public static java.nio.file.Path createDirectory(java.nio.file.Path arg0, java.nio.file.attribute.FileAttribute[] arg1)
        {

            JMethod method = createDirectory_mid8;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Four-argument form: directory, then two strings, then attributes; the argument array
        /// order must stay in that sequence to match the resolved signature.
        /// </summary>
        public static java.nio.file.Path createTempFile(java.nio.file.Path arg0, java.lang.String arg1, java.lang.String arg2, java.nio.file.attribute.FileAttribute[] arg3)
        {

            JMethod method = createTempFile_mid9;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2, arg3 }));
     
            return result;
        }

        /// <summary>
        /// Same Java method name as the overload above but without the leading directory Path, so
        /// it resolves to the separate createTempFile_mid10 handle.
        /// </summary>
        public static java.nio.file.Path createTempFile(java.lang.String arg0, java.lang.String arg1, java.nio.file.attribute.FileAttribute[] arg2)
        {

            JMethod method = createTempFile_mid10;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));
     
            return result;
        }

        /// <summary>
        /// The result is wrapped by constructing FileTime directly from the returned object instead
        /// of through a JNIImpl proxy class.
        /// </summary>
        public static java.nio.file.attribute.FileTime getLastModifiedTime(java.nio.file.Path arg0, java.nio.file.LinkOption[] arg1)
        {

            JMethod method = getLastModifiedTime_mid11;
            java.nio.file.attribute.FileTime result;
            
            result = new java.nio.file.attribute.FileTime(method.CallObject(null, new object[] { arg0, arg1 }));
            return result;
        }

        public static bool isDirectory(java.nio.file.Path arg0, java.nio.file.LinkOption[] arg1)
        {

            JMethod method = isDirectory_mid12;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0, arg1 });
            return result;
        }

        /// <summary>
        /// Single-argument boolean query; the Java boolean comes back through CallBoolean as a C#
        /// bool.
        /// </summary>
        public static bool isHidden(java.nio.file.Path arg0)
        {

            JMethod method = isHidden_mid13;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0 });
            return result;
        }

        /// <summary>
        /// Sets the time from a FileTime argument and wraps the Path that the Java method returns.
        /// </summary>
        public static java.nio.file.Path setLastModifiedTime(java.nio.file.Path arg0, java.nio.file.attribute.FileTime arg1)
        {

            JMethod method = setLastModifiedTime_mid14;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// The owner is returned as a UserPrincipalJNIImpl proxy, the concrete type used for
        /// UserPrincipal results.
        /// </summary>
        public static java.nio.file.attribute.UserPrincipal getOwner(java.nio.file.Path arg0, java.nio.file.LinkOption[] arg1)
        {

            JMethod method = getOwner_mid15;
            java.nio.file.attribute.UserPrincipalJNIImpl result;
            
            result = new java.nio.file.attribute.UserPrincipalJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Opens a directory stream filtered by the string argument; the Java stream is wrapped in
        /// DirectoryStreamJNIImpl, as in the two overloads that follow.
        /// </summary>
        public static java.nio.file.DirectoryStream newDirectoryStream(java.nio.file.Path arg0, java.lang.String arg1)
        {

            JMethod method = newDirectoryStream_mid16;
            java.nio.file.DirectoryStreamJNIImpl result;
            
            result = new java.nio.file.DirectoryStreamJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Same as above but filtering through a DirectoryStream_Filter object, which is forwarded
        /// to the Java side as is.
        /// </summary>
        public static java.nio.file.DirectoryStream newDirectoryStream(java.nio.file.Path arg0, java.nio.file.DirectoryStream_Filter arg1)
        {

            JMethod method = newDirectoryStream_mid17;
            java.nio.file.DirectoryStreamJNIImpl result;
            
            result = new java.nio.file.DirectoryStreamJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Unfiltered form: only the directory path is passed.
        /// </summary>
        public static java.nio.file.DirectoryStream newDirectoryStream(java.nio.file.Path arg0)
        {

            JMethod method = newDirectoryStream_mid18;
            java.nio.file.DirectoryStreamJNIImpl result;
            
            result = new java.nio.file.DirectoryStreamJNIImpl(method.CallObject(null, new object[] { arg0 }));
     
            return result;
        }

        /// <summary>
        /// The Java return type is plain Object, so the result is wrapped as java.lang.Object;
        /// callers needing a specific type must convert it themselves.
        /// </summary>
        public static java.lang.Object getAttribute(java.nio.file.Path arg0, java.lang.String arg1, java.nio.file.LinkOption[] arg2)
        {

            JMethod method = getAttribute_mid19;
            java.lang.Object result;
            
            result = new java.lang.Object(method.CallObject(null, new object[] { arg0, arg1, arg2 }));
            return result;
        }

        public static bool isReadable(java.nio.file.Path arg0)
        {

            JMethod method = isReadable_mid20;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0 });
            return result;
        }

        public static bool isWritable(java.nio.file.Path arg0)
        {

            JMethod method = isWritable_mid21;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0 });
            return result;
        }

        /// <summary>
        /// Moves arg0 to arg1 with the given copy options; argument order is source, target,
        /// options.
        /// </summary>
        public static java.nio.file.Path move(java.nio.file.Path arg0, java.nio.file.Path arg1, java.nio.file.CopyOption[] arg2)
        {

            JMethod method = move_mid22;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));
     
            return result;
        }

        /// <summary>
        /// The returned Java InputStream is wrapped in InputStreamJNIImpl, so reads on it go back
        /// through the JVM.
        /// </summary>
        public static java.io.InputStream newInputStream(java.nio.file.Path arg0, java.nio.file.OpenOption[] arg1)
        {

            JMethod method = newInputStream_mid23;
            java.io.InputStreamJNIImpl result;
            
            result = new java.io.InputStreamJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
    
            return result;
        }

        /// <summary>
        /// Sets a named attribute to the given Java object value; arguments are forwarded in the
        /// order path, name, value, link options.
        /// </summary>
        public static java.nio.file.Path setAttribute(java.nio.file.Path arg0, java.lang.String arg1, java.lang.Object arg2, java.nio.file.LinkOption[] arg3)
        {

            JMethod method = setAttribute_mid24;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2, arg3 }));
     
            return result;
        }

        /// <summary>
        /// The returned Java OutputStream is wrapped in OutputStreamJNIImpl; the wrapper adds no
        /// buffering or closing of its own.
        /// </summary>
        public static java.io.OutputStream newOutputStream(java.nio.file.Path arg0, java.nio.file.OpenOption[] arg1)
        {

            JMethod method = newOutputStream_mid25;
            java.io.OutputStreamJNIImpl result;
            
            result = new java.io.OutputStreamJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
   
            return result;
        }

        public static java.nio.file.Path setOwner(java.nio.file.Path arg0, java.nio.file.attribute.UserPrincipal arg1)
        {

            JMethod method = setOwner_mid26;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Returns the named attributes as a java.util.Map wrapped in MapJNIImpl; keys and values
        /// stay Java objects.
        /// </summary>
        public static java.util.Map readAttributes(java.nio.file.Path arg0, java.lang.String arg1, java.nio.file.LinkOption[] arg2)
        {

            JMethod method = readAttributes_mid27;
            java.util.MapJNIImpl result;
            
            result = new java.util.MapJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));
      
            return result;
        }

        /// <summary>
        /// The Class argument selects the attribute type on the Java side; the result is always
        /// exposed here as BasicFileAttributesJNIImpl, per the signature's return type.
        /// </summary>
        public static java.nio.file.attribute.BasicFileAttributes readAttributes(java.nio.file.Path arg0, java.lang.Class arg1, java.nio.file.LinkOption[] arg2)
        {

            JMethod method = readAttributes_mid28;
            java.nio.file.attribute.BasicFileAttributesJNIImpl result;
            
            result = new java.nio.file.attribute.BasicFileAttributesJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));

            return result;
        }

        /// <summary>
        /// Returns the Java boolean result of deleteIfExists directly, unlike delete, which returns
        /// nothing.
        /// </summary>
        public static bool deleteIfExists(java.nio.file.Path arg0)
        {

            JMethod method = deleteIfExists_mid29;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0 });
            return result;
        }

        /// <summary>
        /// Returns the view wrapped as FileAttributeViewJNIImpl regardless of which Class is
        /// passed.
        /// </summary>
        public static java.nio.file.attribute.FileAttributeView getFileAttributeView(java.nio.file.Path arg0, java.lang.Class arg1, java.nio.file.LinkOption[] arg2)
        {

            JMethod method = getFileAttributeView_mid30;
            java.nio.file.attribute.FileAttributeViewJNIImpl result;
            
            result = new java.nio.file.attribute.FileAttributeViewJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));

            return result;
        }

        public static bool isSymbolicLink(java.nio.file.Path arg0)
        {

            JMethod method = isSymbolicLink_mid31;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0 });
            return result;
        }

        /// <summary>
        /// Two paths are forwarded in order; the Path returned by Java is wrapped like the other
        /// Path results.
        /// </summary>
        public static java.nio.file.Path createLink(java.nio.file.Path arg0, java.nio.file.Path arg1)
        {

            JMethod method = createLink_mid32;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Adds an attribute array after the two paths, matching the three-parameter signature of
        /// createSymbolicLink_mid33.
        /// </summary>
        public static java.nio.file.Path createSymbolicLink(java.nio.file.Path arg0, java.nio.file.Path arg1, java.nio.file.attribute.FileAttribute[] arg2)
        {

            JMethod method = createSymbolicLink_mid33;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));
     
            return result;
        }

        /// <summary>
        /// Wraps the returned Java FileStore in FileStoreJNIImpl.
        /// </summary>
        public static java.nio.file.FileStore getFileStore(java.nio.file.Path arg0)
        {

            JMethod method = getFileStore_mid34;
            java.nio.file.FileStoreJNIImpl result;
            
            result = new java.nio.file.FileStoreJNIImpl(method.CallObject(null, new object[] { arg0 }));
     
            return result;
        }

        /// <summary>
        /// Both paths are passed to the Java method, and its boolean answer is returned unchanged.
        /// </summary>
        public static bool isSameFile(java.nio.file.Path arg0, java.nio.file.Path arg1)
        {

            JMethod method = isSameFile_mid35;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0, arg1 });
            return result;
        }

        /// <summary>
        /// Opens a channel using a Set of options plus attributes; the channel is wrapped as
        /// SeekableByteChannelJNIImpl, as in the overload below.
        /// </summary>
        public static java.nio.channels.SeekableByteChannel newByteChannel(java.nio.file.Path arg0, java.util.Set arg1, java.nio.file.attribute.FileAttribute[] arg2)
        {

            JMethod method = newByteChannel_mid36;
            java.nio.channels.SeekableByteChannelJNIImpl result;
            
            result = new java.nio.channels.SeekableByteChannelJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));

            return result;
        }

        /// <summary>
        /// Variant taking only an OpenOption array, resolved to a separate handle from the
        /// Set-based overload.
        /// </summary>
        public static java.nio.channels.SeekableByteChannel newByteChannel(java.nio.file.Path arg0, java.nio.file.OpenOption[] arg1)
        {

            JMethod method = newByteChannel_mid37;
            java.nio.channels.SeekableByteChannelJNIImpl result;
            
            result = new java.nio.channels.SeekableByteChannelJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));

            return result;
        }

        public static java.nio.file.Path readSymbolicLink(java.nio.file.Path arg0)
        {

            JMethod method = readSymbolicLink_mid38;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0 }));
     
            return result;
        }

        /// <summary>
        /// Boolean query that accepts LinkOption values, forwarded as the Java varargs array.
        /// </summary>
        public static bool isRegularFile(java.nio.file.Path arg0, java.nio.file.LinkOption[] arg1)
        {

            JMethod method = isRegularFile_mid39;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0, arg1 });
            return result;
        }

        /// <summary>
        /// Uses the createDirectories handle, not createDirectory, though the C# parameters are the
        /// same.
        /// </summary>
        public static java.nio.file.Path createDirectories(java.nio.file.Path arg0, java.nio.file.attribute.FileAttribute[] arg1)
        {

            JMethod method = createDirectories_mid40;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        public static java.nio.file.Path createFile(java.nio.file.Path arg0, java.nio.file.attribute.FileAttribute[] arg1)
        {

            JMethod method = createFile_mid41;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Directory-plus-prefix form; the next overload omits the directory and resolves to its
        /// own handle.
        /// </summary>
        public static java.nio.file.Path createTempDirectory(java.nio.file.Path arg0, java.lang.String arg1, java.nio.file.attribute.FileAttribute[] arg2)
        {

            JMethod method = createTempDirectory_mid42;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2 }));
     
            return result;
        }

        public static java.nio.file.Path createTempDirectory(java.lang.String arg0, java.nio.file.attribute.FileAttribute[] arg1)
        {

            JMethod method = createTempDirectory_mid43;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Returns the permissions as a java.util.Set wrapped in SetJNIImpl; its elements remain
        /// Java objects.
        /// </summary>
        public static java.util.Set getPosixFilePermissions(java.nio.file.Path arg0, java.nio.file.LinkOption[] arg1)
        {

            JMethod method = getPosixFilePermissions_mid44;
            java.util.SetJNIImpl result;
            
            result = new java.util.SetJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
      
            return result;
        }

        public static bool isExecutable(java.nio.file.Path arg0)
        {

            JMethod method = isExecutable_mid45;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0 });
            return result;
        }

        /// <summary>
        /// The returned reader is wrapped by constructing java.io.BufferedReader directly from the
        /// returned object, not through a JNIImpl proxy.
        /// </summary>
        public static java.io.BufferedReader newBufferedReader(java.nio.file.Path arg0, java.nio.charset.Charset arg1)
        {

            JMethod method = newBufferedReader_mid46;
            java.io.BufferedReader result;
            
            result = new java.io.BufferedReader(method.CallObject(null, new object[] { arg0, arg1 }));
   
            return result;
        }

        /// <summary>
        /// Same pattern as newBufferedReader, with an extra OpenOption array forwarded as the third
        /// argument.
        /// </summary>
        public static java.io.BufferedWriter newBufferedWriter(java.nio.file.Path arg0, java.nio.charset.Charset arg1, java.nio.file.OpenOption[] arg2)
        {

            JMethod method = newBufferedWriter_mid47;
            java.io.BufferedWriter result;
            
            result = new java.io.BufferedWriter(method.CallObject(null, new object[] { arg0, arg1, arg2 }));

            return result;
        }

        /// <summary>
        /// Forwards to the Java notExists method rather than negating exists.
        /// </summary>
        public static bool notExists(java.nio.file.Path arg0, java.nio.file.LinkOption[] arg1)
        {

            JMethod method = notExists_mid48;
            bool result;
            
            result = method.CallBoolean(null, new object[] { arg0, arg1 });
            return result;
        }

        /// <summary>
        /// The returned Java string is wrapped as java.lang.String, not converted to a C# string.
        /// </summary>
        public static java.lang.String probeContentType(java.nio.file.Path arg0)
        {

            JMethod method = probeContentType_mid49;
            java.lang.String result;
            
            result = new java.lang.String(method.CallObject(null, new object[] { arg0 }));
            return result;
        }

        /// <summary>
        /// Two steps: the Java array comes back as a JObject, is wrapped in JByteArray, and its
        /// Elements value is cast to byte[] for the caller.
        /// </summary>
        public static byte[] readAllBytes(java.nio.file.Path arg0)
        {

            JMethod method = readAllBytes_mid50;
            JObject result_obj;
            JByteArray result;
            
            result_obj = method.CallObject(null, new object[] { arg0 });
            result = new JByteArray(result_obj);
            return (byte[])result.Elements;
        }

        /// <summary>
        /// Returns the lines as a java.util.List wrapped in ListJNIImpl; each element is still a
        /// Java object.
        /// </summary>
        public static java.util.List readAllLines(java.nio.file.Path arg0, java.nio.charset.Charset arg1)
        {

            JMethod method = readAllLines_mid51;
            java.util.ListJNIImpl result;
            
            result = new java.util.ListJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
      
            return result;
        }

        /// <summary>
        /// Forwards the permission Set unchanged and wraps the Path that the Java method returns.
        /// </summary>
        public static java.nio.file.Path setPosixFilePermissions(java.nio.file.Path arg0, java.util.Set arg1)
        {

            JMethod method = setPosixFilePermissions_mid52;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Walks the tree from arg0, calling the supplied FileVisitor; the Path the Java method
        /// returns is wrapped in PathJNIImpl.
        /// </summary>
        public static java.nio.file.Path walkFileTree(java.nio.file.Path arg0, java.nio.file.FileVisitor arg1)
        {

            JMethod method = walkFileTree_mid53;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1 }));
     
            return result;
        }

        /// <summary>
        /// Argument order must match the signature: start path, option Set, int depth, visitor; the
        /// int is boxed into the array at that position.
        /// </summary>
        public static java.nio.file.Path walkFileTree(java.nio.file.Path arg0, java.util.Set arg1, int arg2, java.nio.file.FileVisitor arg3)
        {

            JMethod method = walkFileTree_mid54;
            java.nio.file.PathJNIImpl result;
            
            result = new java.nio.file.PathJNIImpl(method.CallObject(null, new object[] { arg0, arg1, arg2, arg3 }));
     
            return result;
        }
    }
}
