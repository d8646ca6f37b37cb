Imports System.CodeDom.Compiler
Imports System.Runtime.CompilerServices
