/*
 * Binds the Java class java.io.FileSystem so that a Java instance of it can be used wherever the
 * C# FileSystem base is expected. The static constructor looks up the class and each overridden
 * method once, by name plus JNI descriptor. Each override boxes its arguments into an object array
 * in declaration order and calls the matching cached JMethod on this reference. The typed call
 * (CallInt, CallLong, CallBoolean, CallChar or CallObject) follows the descriptor's return letter.
 * Reference results are rewrapped as String, or as arrays through JObjectArray.
 */
using Caffeine.Jni;
using java.lang;

namespace java {
    namespace io {    
        public sealed class FileSystemJNIImpl : FileSystem { 
            private static readonly JClass    clazz;
            private static readonly JMethod   hashCode_mid0;
            private static readonly JMethod   getLength_mid1;
            private static readonly JMethod   compare_mid2;
            private static readonly JMethod   isAbsolute_mid3;
            private static readonly JMethod   setReadOnly_mid4;
            private static readonly JMethod   checkAccess_mid5;
            private static readonly JMethod   list_mid6;
            private static readonly JMethod   resolve_mid7;
            private static readonly JMethod   resolve_mid8;
            private static readonly JMethod   normalize_mid9;
            private static readonly JMethod   canonicalize_mid10;
            private static readonly JMethod   delete_mid11;
            private static readonly JMethod   createDirectory_mid12;
            private static readonly JMethod   createFileExclusively_mid13;
            private static readonly JMethod   fromURIPath_mid14;
            private static readonly JMethod   getBooleanAttributes_mid15;
            private static readonly JMethod   getDefaultParent_mid16;
            private static readonly JMethod   getLastModifiedTime_mid18;
            private static readonly JMethod   getPathSeparator_mid19;
            private static readonly JMethod   getSeparator_mid20;
            private static readonly JMethod   getSpace_mid21;
            private static readonly JMethod   listRoots_mid22;
            private static readonly JMethod   prefixLength_mid23;
            private static readonly JMethod   rename_mid24;
            private static readonly JMethod   setLastModifiedTime_mid25;
            private static readonly JMethod   setPermission_mid26;
            static FileSystemJNIImpl() {
                clazz = JClass.ForName("java/io/FileSystem");
                hashCode_mid0 = clazz.GetMethod("hashCode", "(Ljava/io/File;)I");
                getLength_mid1 = clazz.GetMethod("getLength", "(Ljava/io/File;)J");
                compare_mid2 = clazz.GetMethod("compare", "(Ljava/io/File;Ljava/io/File;)I");
                isAbsolute_mid3 = clazz.GetMethod("isAbsolute", "(Ljava/io/File;)Z");
                setReadOnly_mid4 = clazz.GetMethod("setReadOnly", "(Ljava/io/File;)Z");
                checkAccess_mid5 = clazz.GetMethod("checkAccess", "(Ljava/io/File;I)Z");
                list_mid6 = clazz.GetMethod("list", "(Ljava/io/File;)[Ljava/lang/String;");
                // The two resolve overloads share a name and differ only by descriptor. This one
                // takes two Strings; the next one takes a File.
                resolve_mid7 = clazz.GetMethod("resolve", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
                resolve_mid8 = clazz.GetMethod("resolve", "(Ljava/io/File;)Ljava/lang/String;");
                normalize_mid9 = clazz.GetMethod("normalize", "(Ljava/lang/String;)Ljava/lang/String;");
                canonicalize_mid10 = clazz.GetMethod("canonicalize", "(Ljava/lang/String;)Ljava/lang/String;");
                delete_mid11 = clazz.GetMethod("delete", "(Ljava/io/File;)Z");
                createDirectory_mid12 = clazz.GetMethod("createDirectory", "(Ljava/io/File;)Z");
                createFileExclusively_mid13 = clazz.GetMethod("createFileExclusively", "(Ljava/lang/String;)Z");
                fromURIPath_mid14 = clazz.GetMethod("fromURIPath", "(Ljava/lang/String;)Ljava/lang/String;");
                getBooleanAttributes_mid15 = clazz.GetMethod("getBooleanAttributes", "(Ljava/io/File;)I");
                // The empty parameter list "()" matches the empty argument arrays passed by
                // getDefaultParent, getPathSeparator, getSeparator and listRoots.
                getDefaultParent_mid16 = clazz.GetMethod("getDefaultParent", "()Ljava/lang/String;");
                getLastModifiedTime_mid18 = clazz.GetMethod("getLastModifiedTime", "(Ljava/io/File;)J");
                getPathSeparator_mid19 = clazz.GetMethod("getPathSeparator", "()C");
                getSeparator_mid20 = clazz.GetMethod("getSeparator", "()C");
                getSpace_mid21 = clazz.GetMethod("getSpace", "(Ljava/io/File;I)J");
                listRoots_mid22 = clazz.GetMethod("listRoots", "()[Ljava/io/File;");
                prefixLength_mid23 = clazz.GetMethod("prefixLength", "(Ljava/lang/String;)I");
                rename_mid24 = clazz.GetMethod("rename", "(Ljava/io/File;Ljava/io/File;)Z");
                setLastModifiedTime_mid25 = clazz.GetMethod("setLastModifiedTime", "(Ljava/io/File;J)Z");
                // "(Ljava/io/File;IZZ)Z" takes a File, an int and two booleans, matching the
                // four-element array in setPermission; the order of that array must follow the
                // descriptor.
                setPermission_mid26 = clazz.GetMethod("setPermission", "(Ljava/io/File;IZZ)Z");
            }
            /// <summary>
            /// This is the only constructor, so instances wrap Java FileSystem references that
            /// already exist rather than being created here.
            /// </summary>
            public FileSystemJNIImpl(JObject other) : base(other) { }
            public override int hashCode(File arg0) {
                return hashCode_mid0.CallInt(this, new object[]{ arg0 });
            }
            public override long getLength(File arg0) {
                return getLength_mid1.CallLong(this, new object[]{ arg0 });
            }
            public override int compare(File arg0, File arg1) {
                return compare_mid2.CallInt(this, new object[]{ arg0, arg1 });
            }
            public override bool isAbsolute(File arg0) {
                return isAbsolute_mid3.CallBoolean(this, new object[]{ arg0 });
            }
            public override bool setReadOnly(File arg0) {
                return setReadOnly_mid4.CallBoolean(this, new object[]{ arg0 });
            }
            public override bool checkAccess(File arg0, int arg1) {
                // arg1 is passed to Java as an int without any check; the Java implementation
                // decides what it means.
                return checkAccess_mid5.CallBoolean(this, new object[]{ arg0, arg1 });
            }
            public override String[] list(File arg0) {
                // The Java method returns a String[] reference. It is wrapped as a JObjectArray so
                // that its Elements can be cast to the C# String[] type.
                JObjectArray arr = new JObjectArray(list_mid6.CallObject(this, new object[]{ arg0 }));
                return (String[])arr.Elements;
            }
            public override String resolve(String arg0, String arg1) {
                // The result reference is wrapped in a new String on every call, so two calls give
                // two distinct C# objects.
                return new String(resolve_mid7.CallObject(this, new object[]{ arg0, arg1 }));
            }
            public override String resolve(File arg0) {
                return new String(resolve_mid8.CallObject(this, new object[]{ arg0 }));
            }
            public override String normalize(String arg0) {
                return new String(normalize_mid9.CallObject(this, new object[]{ arg0 }));
            }
            public override String canonicalize(String arg0) {
                return new String(canonicalize_mid10.CallObject(this, new object[]{ arg0 }));
            }
            public override bool delete(File arg0) {
                return delete_mid11.CallBoolean(this, new object[]{ arg0 });
            }
            public override bool createDirectory(File arg0) {
                return createDirectory_mid12.CallBoolean(this, new object[]{ arg0 });
            }
            public override bool createFileExclusively(String arg0) {
                return createFileExclusively_mid13.CallBoolean(this, new object[]{ arg0 });
            }
            public override String fromURIPath(String arg0) {
                return new String(fromURIPath_mid14.CallObject(this, new object[]{ arg0 }));
            }
            public override int getBooleanAttributes(File arg0) {
                // The int is returned exactly as Java produced it; nothing here splits it into
                // parts.
                return getBooleanAttributes_mid15.CallInt(this, new object[]{ arg0 });
            }
            public override String getDefaultParent() {
                return new String(getDefaultParent_mid16.CallObject(this, new object[]{  }));
            }
            public override long getLastModifiedTime(File arg0) {
                return getLastModifiedTime_mid18.CallLong(this, new object[]{ arg0 });
            }
            public override char getPathSeparator() {
                // CallChar matches the C return letter in "()C", and the char is returned directly
                // without a wrapper.
                return getPathSeparator_mid19.CallChar(this, new object[]{  });
            }
            public override char getSeparator() {
                return getSeparator_mid20.CallChar(this, new object[]{  });
            }
            public override long getSpace(File arg0, int arg1) {
                // The int goes to Java unchanged, and the long result comes back through CallLong
                // to match the J return letter.
                return getSpace_mid21.CallLong(this, new object[]{ arg0, arg1 });
            }
            public override File[] listRoots() {
                // Follows the same array path as list, but casts the Elements to File[].
                JObjectArray arr = new JObjectArray(listRoots_mid22.CallObject(this, new object[]{  }));
                return (File[])arr.Elements;
            }
            public override int prefixLength(String arg0) {
                return prefixLength_mid23.CallInt(this, new object[]{ arg0 });
            }
            public override bool rename(File arg0, File arg1) {
                return rename_mid24.CallBoolean(this, new object[]{ arg0, arg1 });
            }
            public override bool setLastModifiedTime(File arg0, long arg1) {
                // arg1 is boxed as a long, which lines up with the J slot in "(Ljava/io/File;J)Z".
                return setLastModifiedTime_mid25.CallBoolean(this, new object[]{ arg0, arg1 });
            }
            public override bool setPermission(File arg0, int arg1, bool arg2, bool arg3) {
                // The two booleans are boxed in the same order as the ZZ in the descriptor.
                // Swapping arg2 and arg3 would change which flag Java receives, with no error.
                return setPermission_mid26.CallBoolean(this, new object[]{ arg0, arg1, arg2, arg3 });
            }
        } 
    } 
} 
