using System;
using System.Linq;
using Caffeine.Jni;
using Xunit;

namespace Jni.Tests
{
    public class JniTests
    {
        [Fact]
        public void JdkObjectsRoundTripThroughTheProxies()
        {
            var list = new java.util.ArrayList();
            list.add((java.lang.String)"alpha");
            list.add((java.lang.String)"beta");
            Assert.Equal(2, list.size());
            Assert.Equal("beta", (string)new java.lang.String(list.get(1)));

            // A typed Java array comes back as an array of the matching proxy type.
            var strings = list.toArray(new java.lang.String[0]);
            Assert.IsType<java.lang.String>(strings[0]);
            Assert.Equal("alpha", (string)(java.lang.String)strings[0]);

            var ex = Assert.Throws<JNIException>(() => list.get(5));
            Assert.Contains("IndexOutOfBoundsException", ex.Message);
            Assert.NotNull(ex.JThrowable);
        }

        [Fact]
        public void AJavaNullComesBackAsNull()
        {
            // Two lines and end of stream: each reader's loop stops on the C# null that readLine returns.
            var lines = 0;
            var reader = new java.io.BufferedReader(new java.io.InputStreamReader(new java.io.ByteArrayInputStream(new byte[] { 65, 10, 66, 10 })));
            while (reader.readLine() != null) lines++;
            var numbered = new java.io.LineNumberReader(new java.io.InputStreamReader(new java.io.ByteArrayInputStream(new byte[] { 65, 10, 66, 10 })));
            while (numbered.readLine() != null) lines++;
            Assert.Equal(4, lines);

            var first = new java.sql.SQLException((java.lang.String)"first", (java.lang.String)"08001");
            first.setNextException(new java.sql.SQLException((java.lang.String)"second", (java.lang.String)"08001"));
            var chain = 0;
            for (var e = first; e != null; e = e.getNextException()) chain++;
            Assert.Equal(2, chain);

            // No response cache is installed by default.
            Assert.Null(java.net.ResponseCache.getDefault());

            // A set in natural ordering has no comparator.
            Assert.Null(new java.util.SortedSetJNIImpl(new java.util.TreeSet()).comparator());

            // A group that took no part in the match has no text.
            var scanner = new java.util.Scanner((java.lang.String)"b");
            scanner.findInLine((java.lang.String)"(a)|b");
            Assert.Null(scanner.match().group(1));

            // A method that is no annotation member has no default value: Object.toString as the compiler sees it.
            var compiler = JClass.ForName("javax/tools/ToolProvider").GetStaticMethod("getSystemJavaCompiler", "()Ljavax/tools/JavaCompiler;").CallObject(null);
            var task = JClass.ForName("javax/tools/JavaCompiler").GetMethod("getTask", "(Ljava/io/Writer;Ljavax/tools/JavaFileManager;Ljavax/tools/DiagnosticListener;Ljava/lang/Iterable;Ljava/lang/Iterable;Ljava/lang/Iterable;)Ljavax/tools/JavaCompiler$CompilationTask;").CallObject(compiler, null, null, null, null, null, null);
            var elements = JClass.ForName("com/sun/source/util/JavacTask").GetMethod("getElements", "()Ljavax/lang/model/util/Elements;").CallObject(task);
            var objectType = new javax.lang.model.element.TypeElementJNIImpl(JClass.ForName("javax/lang/model/util/Elements").GetMethod("getTypeElement", "(Ljava/lang/CharSequence;)Ljavax/lang/model/element/TypeElement;").CallObject(elements, (java.lang.String)"java.lang.Object"));
            var methods = javax.lang.model.util.ElementFilter.methodsIn(objectType.getEnclosedElements());
            var toString = Enumerable.Range(0, methods.size()).Select(i => new javax.lang.model.element.ExecutableElementJNIImpl(methods.get(i))).Single(m => (string)m.getSimpleName().toString() == "toString");
            Assert.Null(toString.getDefaultValue());
            Assert.Null(java.lang.Class.forName((java.lang.String)"java.lang.Object").getMethod((java.lang.String)"toString", new java.lang.Class[0]).getDefaultValue());

            // An empty queue gives nothing to a poll whose wait runs out, to a poll and to a peek.
            var queue = new java.util.concurrent.TransferQueueJNIImpl(new JObject(JClass.ForName("java/util/concurrent/LinkedTransferQueue").GetConstructor("()V")));
            Assert.Null(queue.poll(1, java.util.concurrent.TimeUnit.valueOf((java.lang.String)"MILLISECONDS")));
            Assert.Null(queue.poll());
            Assert.Null(queue.peek());
        }

        [Fact]
        public void APrivateCredentialPermissionListsItsPrincipals()
        {
            var permission = new javax.security.auth.PrivateCredentialPermission((java.lang.String)"com.example.Key com.example.User \"alice\"", (java.lang.String)"read");
            var principals = permission.getPrincipals();
            Assert.Equal("com.example.User", (string)principals[0][0]);
            Assert.Equal("alice", (string)principals[0][1]);
        }
    }
}
