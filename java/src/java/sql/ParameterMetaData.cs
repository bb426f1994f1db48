/*
 * Declares the contract that describes prepared-statement parameters. Most calls take a 1-based
 * index from 1 to getParameterCount.
 */
using System;
using Caffeine.Jni;

namespace java.sql {
  /// <summary>
  /// Java interface java.sql.ParameterMetaData; ParameterMetaDataJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ParameterMetaData : global::java.sql.Wrapper {
    int getPrecision(int arg0);
    bool isSigned(int arg0);
    int getScale(int arg0);
    /// <summary>
    /// Returns a code rather than a bool, because nullability can also be unknown.
    /// </summary>
    int isNullable(int arg0);
    java.lang.String getParameterClassName(int arg0);
    int getParameterCount();
    int getParameterMode(int arg0);
    int getParameterType(int arg0);
    java.lang.String getParameterTypeName(int arg0);
    java.lang.Object unwrap(java.lang.Class arg0);
    bool isWrapperFor(java.lang.Class arg0);
  }
}
