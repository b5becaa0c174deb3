// The report needs no script: a row's link goes to action:N, which the program handles.
