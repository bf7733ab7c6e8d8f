Imports System.Drawing

Namespace Drawing
''' <summary>
''' Keeps no state of its own, so one instance can serve any number of callers.
''' </summary>
Public Class DrawMethod
    ''' <summary>
    ''' Alignment is horizontal and LineAlignment vertical: Near means left or top, Far means right
    ''' or bottom. Any other value gives a default StringFormat. The caller owns the returned
    ''' disposable object.
    ''' </summary>
    Public Function GetTextFormat(ByVal TextAlign As ContentAlignment) As StringFormat
        ' A new StringFormat is built on every call, so settings a caller changes on the result
        ' never reach another call's result.
        Dim fs As New StringFormat
        ' The row part of the value picks LineAlignment and the column part picks Alignment. For
        ' example, BottomRight gives Far and Far, which places text in the lower right corner of
        ' the layout rectangle. With no Case Else, a value matching no case leaves fs as
        ' constructed.
        Select Case TextAlign
            Case ContentAlignment.BottomCenter
                fs.Alignment = StringAlignment.Center
                fs.LineAlignment = StringAlignment.Far
            Case ContentAlignment.BottomLeft
                fs.Alignment = StringAlignment.Near
                fs.LineAlignment = StringAlignment.Far
            Case ContentAlignment.BottomRight
                fs.Alignment = StringAlignment.Far
                fs.LineAlignment = StringAlignment.Far
            Case ContentAlignment.MiddleCenter
                fs.Alignment = StringAlignment.Center
                fs.LineAlignment = StringAlignment.Center
            Case ContentAlignment.MiddleLeft
                fs.Alignment = StringAlignment.Near
                fs.LineAlignment = StringAlignment.Center
            Case ContentAlignment.MiddleRight
                fs.Alignment = StringAlignment.Far
                fs.LineAlignment = StringAlignment.Center
            Case ContentAlignment.TopCenter
                fs.Alignment = StringAlignment.Center
                fs.LineAlignment = StringAlignment.Near
            Case ContentAlignment.TopLeft
                fs.Alignment = StringAlignment.Near
                fs.LineAlignment = StringAlignment.Near
            Case ContentAlignment.TopRight
                fs.Alignment = StringAlignment.Far
                fs.LineAlignment = StringAlignment.Near
        End Select
        ' Whoever receives this object is responsible for disposing it after drawing.
        Return fs
    End Function
End Class
End Namespace
