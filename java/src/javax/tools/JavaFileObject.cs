/*
 * Extends FileObject with compiler-specific queries for kind, access level and nesting. It repeats
 * all nine FileObject members, so one public method per member in an implementing class satisfies
 * both interfaces.
 */
using System;
using Caffeine.Jni;
using CJ = Caffeine.Jni;

namespace javax.tools {
  /// <summary>
  /// Java interface javax.tools.JavaFileObject; JavaFileObjectJNIImpl wraps objects that implement it.
  /// </summary>
  public interface JavaFileObject : global::javax.tools.FileObject {
    JavaFileObject_Kind getKind();
    javax.lang.model.element.Modifier getAccessLevel();
    javax.lang.model.element.NestingKind getNestingKind();
    /// <summary>
    /// True when the given simple name, combined with the kind, matches this file.
    /// </summary>
    bool isNameCompatible(java.lang.String arg0, JavaFileObject_Kind arg1);
    java.lang.String getName();
    bool delete();
    long getLastModified();
    java.net.URI toUri();
    /// <summary>
    /// The flag says whether encoding errors are ignored while reading the content.
    /// </summary>
    java.lang.CharSequence getCharContent(bool arg0);
    java.io.InputStream openInputStream();
    java.io.OutputStream openOutputStream();
    java.io.Reader openReader(bool arg0);
    java.io.Writer openWriter();
  }
}
