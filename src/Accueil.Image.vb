' Shrinks an image file to fit the obverse picture box and stores its bytes in the Avers column of
' the Monnaie row matching a sequence number and collection type. Redim_Image gives the scale
' factor that InsertImage applies. A factor below 1 writes a resized JPEG copy into a temp "sc"
' folder and stores that copy instead of the original. If resizing throws, the original file is
' stored. Errors while storing are reported through EnvoyerPHP2.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports Microsoft.Office.Interop
Imports System.Drawing.Imaging
Imports System.Data.Common
Imports System.Drawing.Text
Imports Imazen.WebP

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    'Déclaration des variables

    Private Sub InsertImage(ByVal NUM_seq As Integer, ByVal N_collec As String, ByVal ImagePath As String)
        Dim Img As New Bitmap(ImagePath)

        ' The factor stays 1 unless the image is larger than the frame.
        Dim echelle = Redim_Image(Img)
        If echelle < 1 Then
            Try

                ' For example, a 1000x800 image with a factor of 0.22 becomes 220x176.
                Dim w As Int32 = Convert.ToInt32((Img.Width * echelle))
                Dim h As Int32 = Convert.ToInt32((Img.Height * echelle))

                ' On créé une nouvelle image redimensiée au format souhaité.                
                Dim NouvImg As New Bitmap(w, h)
                Dim GrDest As Graphics = Graphics.FromImage(NouvImg)

                ' Paramètre de lissage et de qualité.
                GrDest.SmoothingMode = Drawing2D.SmoothingMode.Default
                GrDest.CompositingQuality = Drawing2D.CompositingQuality.Default
                GrDest.InterpolationMode = Drawing2D.InterpolationMode.Low

                ' On met à l'échelle.                
                GrDest.DrawImage(Img, 0, 0, NouvImg.Width, NouvImg.Height)


                Dim spath As String
                If My.Computer.FileSystem.DirectoryExists(System.IO.Path.GetTempPath & "sc") = False Then
                    Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(System.IO.Path.GetTempPath)
                    Dim subdir As IO.DirectoryInfo = di.CreateSubdirectory("sc")
                End If
                spath = System.IO.Path.GetTempPath & "sc"
                ' The copy keeps the source file name, so a later image with the same name
                ' overwrites it. It is always encoded as JPEG, whatever its extension.
                NouvImg.Save(System.IO.Path.Combine(spath, System.IO.Path.GetFileName(ImagePath)), ImageFormat.Jpeg)
                GrDest.Dispose()
                NouvImg.Dispose()
                ' Points the byte read below at the resized copy.
                ImagePath = System.IO.Path.Combine(spath, System.IO.Path.GetFileName(ImagePath))
            Catch ex As Exception

            End Try
        End If
        ' Frees the source bitmap before any file is reopened for reading.
        Img.Dispose()
        Try
            Dim fsBLOBFile As System.IO.FileStream
            Dim brBLOBReader As System.IO.StreamReader
            fsBLOBFile = New System.IO.FileStream(ImagePath, IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
            brBLOBReader = New System.IO.StreamReader(fsBLOBFile)
            ' VB array bounds are upper indexes, so Length - 1 gives a buffer of exactly Length
            ' bytes.
            Dim bytBLOBData As Byte() = New Byte(CInt(fsBLOBFile.Length - 1)) {}
            Dim NUM_NBR_octets As Integer

            fsBLOBFile.Read(bytBLOBData, 0, CInt(fsBLOBFile.Length))

            NUM_NBR_octets = CInt(fsBLOBFile.Length)

            Dim Connexion = New OleDbConnection(CNXSTRING)

            ' OleDb binds parameters by position, so @Image1 must be added before @ColType. Seq is
            ' concatenated directly into the query.
            Dim Requete = "UPDATE Monnaie SET [Avers]=@Image1 WHERE Seq=" & NUM_seq & " AND COL_TYPE= @ColType"
            Dim insert As OleDbCommand = New OleDbCommand(Requete, Connexion)
            insert.Parameters.Add("@Image1", OleDbType.Binary, NUM_NBR_octets).Value = bytBLOBData
            insert.Parameters.Add("@ColType", OleDbType.VarWChar).Value = N_collec
            brBLOBReader.Close()
            Connexion.Open()
            Try
                insert.ExecuteNonQuery()
            Finally
                Connexion.Close()
            End Try
        Catch ex As Exception
            EnvoyerPHP2("ERREUR_InsertImage", N_collec & "|" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns a factor of 1 or less that fits the image inside the frame. It keeps the aspect
    ''' ratio and never enlarges.
    ''' </summary>
    Public Function Redim_Image(ByVal memoryImage As Drawing.Bitmap) As Single
        Dim Echelle As Single = 1
        Dim Pic_X As Integer
        Dim Pic_Y As Integer
        Dim Dim_x As Integer
        Dim Dim_y As Integer
        Dim Prop_cadre As Single
        Dim Prop_image As Single

        ' If either side of the box is under its floor, both sides fall back to 220x270.
        If AversPictureBox.Height < 270 Or AversPictureBox.Width < 220 Then
            Pic_Y = 270
            Pic_X = 220
        Else
            Pic_Y = AversPictureBox.Height
            Pic_X = AversPictureBox.Width
        End If

        Prop_cadre = Pic_Y / Pic_X
        Dim_x = memoryImage.Width
        Dim_y = memoryImage.Height
        Prop_image = Dim_y / Dim_x

        ' When the image is proportionally taller than the frame, height is the limit. For
        ' example, 600x900 gives 270/900 = 0.3, which produces 180x270.
        If Prop_image >= Prop_cadre And Dim_y > Pic_Y Then
            Echelle = Pic_Y / Dim_y
        End If
        ' When the image is proportionally wider, width is the limit. An image already inside the
        ' frame keeps 1.
        If Prop_image < Prop_cadre And Dim_x > Pic_X Then
            Echelle = Pic_X / Dim_x
        End If
        Return Echelle
    End Function

End Class
