Option Strict On
Option Explicit On

Namespace My.Resources

    ' The resources that My/Resources/Resources.Designer.vb leaves out: the export form's icon and the
    ' numbered texts of the script tool (hidden text: each holds its own name).
    Partial Friend Module Resources

        Friend ReadOnly Property Icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Icon", Culture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SID2082() As String
            Get
                Return ResourceManager.GetString("SID2082", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2083() As String
            Get
                Return ResourceManager.GetString("SID2083", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2084() As String
            Get
                Return ResourceManager.GetString("SID2084", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2085() As String
            Get
                Return ResourceManager.GetString("SID2085", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2086() As String
            Get
                Return ResourceManager.GetString("SID2086", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2087() As String
            Get
                Return ResourceManager.GetString("SID2087", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2088() As String
            Get
                Return ResourceManager.GetString("SID2088", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2089() As String
            Get
                Return ResourceManager.GetString("SID2089", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2090() As String
            Get
                Return ResourceManager.GetString("SID2090", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2091() As String
            Get
                Return ResourceManager.GetString("SID2091", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2092() As String
            Get
                Return ResourceManager.GetString("SID2092", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2093() As String
            Get
                Return ResourceManager.GetString("SID2093", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2094() As String
            Get
                Return ResourceManager.GetString("SID2094", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2095() As String
            Get
                Return ResourceManager.GetString("SID2095", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2096() As String
            Get
                Return ResourceManager.GetString("SID2096", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2097() As String
            Get
                Return ResourceManager.GetString("SID2097", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2098() As String
            Get
                Return ResourceManager.GetString("SID2098", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2099() As String
            Get
                Return ResourceManager.GetString("SID2099", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2110() As String
            Get
                Return ResourceManager.GetString("SID2110", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2111() As String
            Get
                Return ResourceManager.GetString("SID2111", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2112() As String
            Get
                Return ResourceManager.GetString("SID2112", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2114() As String
            Get
                Return ResourceManager.GetString("SID2114", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2115() As String
            Get
                Return ResourceManager.GetString("SID2115", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2116() As String
            Get
                Return ResourceManager.GetString("SID2116", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2117() As String
            Get
                Return ResourceManager.GetString("SID2117", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2118() As String
            Get
                Return ResourceManager.GetString("SID2118", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2119() As String
            Get
                Return ResourceManager.GetString("SID2119", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2120() As String
            Get
                Return ResourceManager.GetString("SID2120", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2121() As String
            Get
                Return ResourceManager.GetString("SID2121", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2127() As String
            Get
                Return ResourceManager.GetString("SID2127", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2128() As String
            Get
                Return ResourceManager.GetString("SID2128", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2129() As String
            Get
                Return ResourceManager.GetString("SID2129", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2130() As String
            Get
                Return ResourceManager.GetString("SID2130", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2131() As String
            Get
                Return ResourceManager.GetString("SID2131", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2132() As String
            Get
                Return ResourceManager.GetString("SID2132", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2133() As String
            Get
                Return ResourceManager.GetString("SID2133", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2134() As String
            Get
                Return ResourceManager.GetString("SID2134", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2135() As String
            Get
                Return ResourceManager.GetString("SID2135", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2136() As String
            Get
                Return ResourceManager.GetString("SID2136", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2137() As String
            Get
                Return ResourceManager.GetString("SID2137", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2138() As String
            Get
                Return ResourceManager.GetString("SID2138", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2139() As String
            Get
                Return ResourceManager.GetString("SID2139", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2140() As String
            Get
                Return ResourceManager.GetString("SID2140", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2141() As String
            Get
                Return ResourceManager.GetString("SID2141", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2142() As String
            Get
                Return ResourceManager.GetString("SID2142", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2143() As String
            Get
                Return ResourceManager.GetString("SID2143", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2144() As String
            Get
                Return ResourceManager.GetString("SID2144", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2145() As String
            Get
                Return ResourceManager.GetString("SID2145", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2146() As String
            Get
                Return ResourceManager.GetString("SID2146", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2147() As String
            Get
                Return ResourceManager.GetString("SID2147", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2148() As String
            Get
                Return ResourceManager.GetString("SID2148", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2149() As String
            Get
                Return ResourceManager.GetString("SID2149", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2150() As String
            Get
                Return ResourceManager.GetString("SID2150", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2151() As String
            Get
                Return ResourceManager.GetString("SID2151", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2152() As String
            Get
                Return ResourceManager.GetString("SID2152", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2156() As String
            Get
                Return ResourceManager.GetString("SID2156", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2157() As String
            Get
                Return ResourceManager.GetString("SID2157", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2158() As String
            Get
                Return ResourceManager.GetString("SID2158", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2158a() As String
            Get
                Return ResourceManager.GetString("SID2158a", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2159() As String
            Get
                Return ResourceManager.GetString("SID2159", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2160() As String
            Get
                Return ResourceManager.GetString("SID2160", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2161() As String
            Get
                Return ResourceManager.GetString("SID2161", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2162() As String
            Get
                Return ResourceManager.GetString("SID2162", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2163() As String
            Get
                Return ResourceManager.GetString("SID2163", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2164() As String
            Get
                Return ResourceManager.GetString("SID2164", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2165() As String
            Get
                Return ResourceManager.GetString("SID2165", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2166() As String
            Get
                Return ResourceManager.GetString("SID2166", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2167() As String
            Get
                Return ResourceManager.GetString("SID2167", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2168() As String
            Get
                Return ResourceManager.GetString("SID2168", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2169() As String
            Get
                Return ResourceManager.GetString("SID2169", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2170() As String
            Get
                Return ResourceManager.GetString("SID2170", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2171() As String
            Get
                Return ResourceManager.GetString("SID2171", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2172() As String
            Get
                Return ResourceManager.GetString("SID2172", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2173() As String
            Get
                Return ResourceManager.GetString("SID2173", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2174() As String
            Get
                Return ResourceManager.GetString("SID2174", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2175() As String
            Get
                Return ResourceManager.GetString("SID2175", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2176() As String
            Get
                Return ResourceManager.GetString("SID2176", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2177() As String
            Get
                Return ResourceManager.GetString("SID2177", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2178() As String
            Get
                Return ResourceManager.GetString("SID2178", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2179() As String
            Get
                Return ResourceManager.GetString("SID2179", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2180() As String
            Get
                Return ResourceManager.GetString("SID2180", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2181() As String
            Get
                Return ResourceManager.GetString("SID2181", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2182() As String
            Get
                Return ResourceManager.GetString("SID2182", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2183() As String
            Get
                Return ResourceManager.GetString("SID2183", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2184() As String
            Get
                Return ResourceManager.GetString("SID2184", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2185() As String
            Get
                Return ResourceManager.GetString("SID2185", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2186() As String
            Get
                Return ResourceManager.GetString("SID2186", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2187() As String
            Get
                Return ResourceManager.GetString("SID2187", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2188() As String
            Get
                Return ResourceManager.GetString("SID2188", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2189() As String
            Get
                Return ResourceManager.GetString("SID2189", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2190() As String
            Get
                Return ResourceManager.GetString("SID2190", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2191() As String
            Get
                Return ResourceManager.GetString("SID2191", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2192() As String
            Get
                Return ResourceManager.GetString("SID2192", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2193() As String
            Get
                Return ResourceManager.GetString("SID2193", Culture)
            End Get
        End Property

        Friend ReadOnly Property SID2194() As String
            Get
                Return ResourceManager.GetString("SID2194", Culture)
            End Get
        End Property

    End Module
End Namespace
