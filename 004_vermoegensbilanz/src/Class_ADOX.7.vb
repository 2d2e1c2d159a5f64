Partial Public Class Class_ADOX


End Class
