Imports System.Reflection

' The product name that exported lists and printed pages carry (Application.ProductName).
<Assembly: AssemblyProduct("DorvaTor Accelerator")>
<Assembly: AssemblyVersion("1.0.0.0")>
