' Holds one angle in radians and caches its sine, cosine and tangent, so the three accessor
' functions only return stored results.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.Math

Public Class clsAngle
    Private m_dblAngle As Double
    Private m_dblSine As Double
    Private m_dblCosine As Double
    Private m_dblTangent As Double

    Public Sub New(Optional ByVal dblAngle As Double = 0.0)
        Value = dblAngle
    End Sub

    Public Property Value() As Double
        Get
            Return m_dblAngle
        End Get
        Set(ByVal dblAngle As Double)
            ' The constructor also goes through this setter, so the cache always matches the
            ' angle; for example, 0 gives sine 0, cosine 1, tangent 0.
            m_dblAngle = dblAngle
            m_dblSine = Sin(dblAngle)
            m_dblCosine = Cos(dblAngle)
            m_dblTangent = Tan(dblAngle)
        End Set
    End Property

    Public Function Sine() As Double
        Return m_dblSine
    End Function

    Public Function Cosine() As Double
        Return m_dblCosine
    End Function

    Public Function Tangent() As Double
        Return m_dblTangent
    End Function

End Class
